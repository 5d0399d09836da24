' Handles menu, toolbar and help-icon events of the main form. The holiday commands turn day
' markings into holiday flags: a marking is slot 0 of a day in punkteWert rows 1 to 5 or of a
' member in ModInit.ma, and a flag is slot 1 of punkteWert(6). The markings are cleared as they
' are used, the change is saved when ModInit.netzfähig is set, and PictureBox1 is repainted.
' Importing a state's holidays clears the flags and refills them through prg.GetFerien.
' Recent-file entries come from My.Settings.DateiLast1 to DateiLast5; set_DateiLast shows them and
' each click reopens its file with daten_laden.
Imports System.IO

Partial Public Class FrmMain
	Inherits System.Windows.Forms.Form

	Private Sub PictureBoxHilfeUrlaubspunkte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxHilfeUrlaubspunkte.Click
		Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Urlaubspunkte")
	End Sub
	Private Sub PictureBoxHilfeStatistik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxHilfeStatistik.Click
		' The help topic follows the current view: the shift overview while prg.Anzeige is
		' Schichtplan, and the statistics topic for any other view.
		If prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan Then
			Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Schichtenübersicht")
		Else
			Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Statistik")
		End If
	End Sub
	Private Sub ToolStripButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonUpdate.Click
		' Shown modally, so the main form waits until the update dialog closes.
		Dim f As New FormUpdate
		f.ShowDialog()
	End Sub

	Private Sub MenuItemFerienzeitAn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFerienzeitAn.Click

		'Ferienpunkte setzen
		For monat = 1 To 12
			' Day slots run to 31 in every month, whatever the month's length, so the data is
			' walked as a fixed 31-by-12 grid.
			For tag As Integer = 1 To 31
				For s = 1 To 5
					' A marking in any of rows 1 to 5 is enough to flag the day, because row 6
					' keeps the holiday flag in slot 1, apart from the marking slot 0.
					If punkteWert(s).tag(tag, monat, 0) = "markiert" Then punkteWert(6).tag(tag, monat, 1) = "Ferien"
					' The marking is cleared whether or not it was set, so no marking is left in
					' rows 1 to 5 afterwards.
					punkteWert(s).tag(tag, monat, 0) = ""
				Next s
			Next tag
		Next monat

		' In network mode the change is saved at once by clicking the Save menu item in code;
		' outside network mode nothing is saved here.
		If ModInit.netzfähig Then
			ToolStripMenuItemSpeichern.PerformClick()
		End If
		' Repaint so the changed day fields show at once.
		PictureBox1.Refresh()
	End Sub

	Private Sub MenuItemFerienzeitAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFerienzeitAus.Click
		'Ferienpunkte entfernen
		For monat = 1 To 12
			For tag As Integer = 1 To 31
				For s = 1 To 5
					' This mirrors the switch-on command: a marked day loses its holiday flag
					' instead of gaining it.
					If punkteWert(s).tag(tag, monat, 0) = "markiert" Then punkteWert(6).tag(tag, monat, 1) = ""
					punkteWert(s).tag(tag, monat, 0) = ""
				Next s
			Next tag
		Next monat

		If ModInit.netzfähig Then
			ToolStripMenuItemSpeichern.PerformClick()
		End If
		PictureBox1.Refresh()
	End Sub


	Private Sub MenuItemFerienmarkierung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFerienmarkierung.Click
		'markiert für alle ausgeben

		For monat = 1 To 12
			For tag As Integer = 1 To 31
				'schauen ob ein MA markiert ist
				For Each m As Class_Mitglieder In ModInit.ma.Values
					' Here each member in ModInit.ma is checked instead of the punkteWert rows.
					If m.tag(tag, monat, 0) = "markiert" Then
						' Each marking member flips the day's flag once. If two members mark the
						' same day, the flag ends as it was. If the day was already flagged and
						' one member marks it, the flag is cleared.
						If punkteWert(6).tag(tag, monat, 1) = "" Then
							punkteWert(6).tag(tag, monat, 1) = "Ferien"
						Else
							punkteWert(6).tag(tag, monat, 1) = ""
						End If
						' The member's marking is used up once it has been applied.
						m.tag(tag, monat, 0) = ""
					End If
				Next m
			Next tag
		Next monat

		If ModInit.netzfähig Then
			ToolStripMenuItemSpeichern.PerformClick()
		End If
		PictureBox1.Refresh()
	End Sub


	Private Sub Datei1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datei1ToolStripMenuItem.Click
		' All five recent-file items load their stored path the same way and pass False as the
		' second argument.
		daten_laden(My.Settings.DateiLast1, False)
	End Sub
	Private Sub Datei2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datei2ToolStripMenuItem.Click
		daten_laden(My.Settings.DateiLast2, False)
	End Sub
	Private Sub Datei3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datei3ToolStripMenuItem.Click
		daten_laden(My.Settings.DateiLast3, False)
	End Sub
	Private Sub Datei4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datei4ToolStripMenuItem.Click
		daten_laden(My.Settings.DateiLast4, False)
	End Sub
	Private Sub Datei5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datei5ToolStripMenuItem.Click
		daten_laden(My.Settings.DateiLast5, False)
	End Sub
	Sub set_DateiLast()
		' An entry is shown only when its setting is non-empty and the file still exists; nothing
		' here sets Visible to False.
		If My.Settings.DateiLast1 <> "" Then
			If File.Exists(My.Settings.DateiLast1) = True Then
				Datei1ToolStripMenuItem.Visible = True
				' The label is ".." followed by the path's last 30 characters, so a 50-character
				' path shows ".." and its final 30. Strings.Right returns a shorter path whole.
				Datei1ToolStripMenuItem.Text = ".." & Strings.Right(My.Settings.DateiLast1, 30)
			End If
		End If
		If My.Settings.DateiLast2 <> "" Then
			If File.Exists(My.Settings.DateiLast2) Then
				Datei2ToolStripMenuItem.Visible = True
				Datei2ToolStripMenuItem.Text = ".." & Strings.Right(My.Settings.DateiLast2, 30)
			End If
		End If
		If My.Settings.DateiLast3 <> "" Then
			If File.Exists(My.Settings.DateiLast3) Then
				Datei3ToolStripMenuItem.Visible = True
				Datei3ToolStripMenuItem.Text = ".." & Strings.Right(My.Settings.DateiLast3, 30)
			End If
		End If
		If My.Settings.DateiLast4 <> "" Then
			If File.Exists(My.Settings.DateiLast4) Then
				Datei4ToolStripMenuItem.Visible = True
				Datei4ToolStripMenuItem.Text = ".." & Strings.Right(My.Settings.DateiLast4, 30)
			End If
		End If
		If My.Settings.DateiLast5 <> "" Then
			If File.Exists(My.Settings.DateiLast5) Then
				Datei5ToolStripMenuItem.Visible = True
				Datei5ToolStripMenuItem.Text = ".." & Strings.Right(My.Settings.DateiLast5, 30)
			End If
		End If
	End Sub

	Private Sub FerientermineLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FerientermineLadenToolStripMenuItem.Click

	End Sub

	Private Sub BayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BayerToolStripMenuItem.Click
		' Each state item passes a fixed state key, and GetFerien appends the year to it to choose
		' the data set.
		GetFerien("Bayern")
	End Sub

	Private Sub BadenWürttembergToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BadenWürttembergToolStripMenuItem.Click
		GetFerien("BadenWürttemberg")
	End Sub

	Private Sub BerlinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BerlinToolStripMenuItem.Click
		GetFerien("Berlin")
	End Sub

	Private Sub BrandenburgToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrandenburgToolStripMenuItem.Click
		GetFerien("Brandenburg")
	End Sub

	Private Sub BremenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BremenToolStripMenuItem.Click
		GetFerien("Bremen")
	End Sub

	Private Sub HamburgToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HamburgToolStripMenuItem.Click
		GetFerien("Hamburg")
	End Sub

	Private Sub MecklenburgVorpommernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MecklenburgVorpommernToolStripMenuItem.Click
		GetFerien("MecklenburgVorpommern")
	End Sub

	Private Sub NiedersachsenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NiedersachsenToolStripMenuItem.Click
		GetFerien("Niedersachsen")
	End Sub

	Private Sub NordrheinWestfalenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NordrheinWestfalenToolStripMenuItem.Click
		GetFerien("NordrheinWestfalen")
	End Sub

	Private Sub RheinlandPfalzToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RheinlandPfalzToolStripMenuItem.Click
		GetFerien("RheinlandPfalz")
	End Sub

	Private Sub SaarlandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaarlandToolStripMenuItem.Click
		GetFerien("Saarland")
	End Sub

	Private Sub SachsenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SachsenToolStripMenuItem.Click
		GetFerien("Sachsen")
	End Sub

	Private Sub SachsenAnhaltToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SachsenAnhaltToolStripMenuItem.Click
		GetFerien("SachsenAnhalt")
	End Sub

	Private Sub SchleswigHolsteniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchleswigHolsteniToolStripMenuItem.Click
		GetFerien("SchleswigHolstein")
	End Sub

	Private Sub ThüringenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThüringenToolStripMenuItem.Click
		GetFerien("Thüringen")
	End Sub

	Private Sub GetFerien(ByVal land As String)
		' Alle vorherigen Ferien löschen
		For monat = 1 To 12
			' Old flags are cleared first, so importing another state replaces the previous
			' holidays instead of adding to them.
			For tag As Integer = 1 To 31
				punkteWert(6).tag(tag, monat, 1) = ""
			Next tag
		Next monat
		'Aktuelles Jahr immer laden
		Dim anz As Integer = prg.GetFerien(land & prg.jahr.ToString)
		' The current year is always read, using the state name plus prg.jahr as the key, so
		' "Hessen" with jahr N gives "HessenN". When prg.monatStart is above 1, the next year's
		' key is read as well and its count is added to anz.
		If prg.monatStart > 1 Then
			anz += prg.GetFerien(land & (prg.jahr + 1).ToString)
		End If

		PictureBox1.Refresh()
		' anz is the sum reported by prg.GetFerien; a count of zero is reported the same way,
		' without an error.
		MessageBox.Show("Es konnten " & anz & " Ferientage eingelesen werden. Diese werden als grüne Datumsfelder gekennzeichnet. Anpassungen können unter -Urlaubspunkte- vorgenommen werden.")
	End Sub
	Private Sub HessenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HessenToolStripMenuItem.Click
		GetFerien("Hessen")
	End Sub

	Private Sub ToolStripButtonSchichten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSchichten.Click
		' Tab index 4 is selected before ShowDialog, so the options dialog opens on that page;
		' FormOptionen is used as the form's default instance.
		FormOptionen.TabControl1.SelectedIndex = 4
		FormOptionen.ShowDialog()
	End Sub

	Private Sub ContextMenu2_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenu2.Popup
	End Sub

	Private Sub PictureBox1_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Move
	End Sub

End Class
