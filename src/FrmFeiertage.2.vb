''' <summary>
''' Lets the user review, add and switch on or off the holidays held in the shared feiertag array,
''' showing entries with enable = 1 in ListBoxAktiv and the rest in ListBoxInaktiv. Load fills both
''' lists and makes repeated names distinct, because every button handler finds its array entry by
''' matching the list text against feiertag(i).name. A new holiday takes the text box name and the
''' calendar's selected date. On closing, nameless slots are given their date as a name and the main
''' form's picture box is redrawn.
''' </summary>
Public Class FrmFeiertage

#Region "Ereignisroutinen"
    Private Sub FrmFeiertage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Integer

        ' Starts at index 1 and stops one below the upper bound, the same range the button
        ' handlers search.
        For i = 1 To feiertag.GetUpperBound(0) - 1
            If feiertag(i).name = "" Then
                ' Gives each nameless slot a name, so Load will list it the next time the form
                ' opens.
                feiertag(i).name = CStr(feiertag(i).datum.ToShortDateString)
            End If
        Next i

        ' Redraws the main form's picture so activation changes made here appear at once.
        Call FrmMain.PictureBox1.Refresh()
    End Sub

    Private Sub FrmFeiertage_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Feiertage")
    End Sub

    Private Sub FormFeiertage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        Dim j As Integer

        ListBoxAktiv.Items.Clear()
        ListBoxInaktiv.Items.Clear()

        ' This loop runs only to feiertag_ende rather than to the array bound; entries past it are
        ' neither listed nor renamed.
        For i = 1 To feiertag_ende
            If feiertag(i).name <> "" Then
                For j = i + 1 To feiertag_ende
                    If feiertag(j).name = feiertag(i).name Then
                        ' Str adds a leading space for positive numbers, so a second "Ostern"
                        ' found while i = 2 becomes "Ostern 2". This keeps list texts unique for
                        ' the name lookups.
                        feiertag(j).name = feiertag(j).name & Str(i)
                    End If
                Next j
                If feiertag(i).enable = 1 Then
                    ListBoxAktiv.Items.Add(feiertag(i).name)
                Else
                    ListBoxInaktiv.Items.Add(feiertag(i).name)
                End If
            End If
        Next i
    End Sub

    Private Sub ButtonNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNeu.Click
        Dim ex As Boolean = False
        Dim i As Integer

        ' Comparing with "" rejects an empty name, so nothing is added.
        If TextBoxBezeichnung.Text > "" Then
            For i = 1 To feiertag.GetUpperBound(0) - 1
                If feiertag(i).name = TextBoxBezeichnung.Text Then
                    ex = True
                    MsgBox("Dieser Feiertag ist schon vorhanden. Wählen Sie einen anderen Namen!")
                    Exit For
                End If
            Next i

            If ex = False Then
                For i = 1 To feiertag.GetUpperBound(0) - 1
                    ' Takes the first slot that has no name or no art, raises feiertag_ende by one
                    ' and fills the slot; if no slot is free, nothing is added.
                    If feiertag(i).name = "" Or feiertag(i).art = Nothing Then
                        feiertag_ende = feiertag_ende + 1
                        feiertag(i).name = TextBoxBezeichnung.Text
                        feiertag(i).text = TextBoxBezeichnung.Text
                        feiertag(i).datum = MonthCalendar1.SelectionStart
                        feiertag(i).enable = 1
                        feiertag(i).typ = 3
                        feiertag(i).art = "Feiertag"
                        ListBoxAktiv.Items.Add(feiertag(i).name)
                        Exit For
                    End If
                Next i
            End If
        End If
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Call Me.Close()
    End Sub

    Private Sub ButtonAktiv1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonAktiv1.Click
        Dim i As Integer

        If Not IsNothing(ListBoxInaktiv.SelectedItem) Then
            For i = 1 To feiertag.GetUpperBound(0) - 1
                If feiertag(i).name <> "" Then
                    ' Compares the list text with entry names, which relies on the unique names
                    ' Load produced.
                    If feiertag(i).name = ListBoxInaktiv.SelectedItem Then
                        feiertag(i).enable = 1
                        ListBoxAktiv.Items.Add(feiertag(i).name)
                        ListBoxInaktiv.Items.Remove(feiertag(i).name)
                    End If
                End If
            Next i
        End If
    End Sub

    Private Sub ButtonInaktiv1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonInaktiv1.Click
        Dim i As Integer

        If Not IsNothing(ListBoxAktiv.SelectedItem) Then
            For i = 1 To feiertag.GetUpperBound(0) - 1
                If feiertag(i).name <> "" Then
                    If feiertag(i).name = ListBoxAktiv.SelectedItem Then
                        feiertag(i).enable = 0
                        ListBoxInaktiv.Items.Add(feiertag(i).name)
                        ListBoxAktiv.Items.Remove(feiertag(i).name)
                        ' Stops after the first matching entry.
                        Exit For
                    End If
                End If
            Next i
        End If
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
    End Sub
#End Region

End Class
