' Fills a chosen repeating pattern of entries into members' day plans. Loading lists the 100
' patterns held in automatik, and the fill button walks every member in ma over twelve months,
' starting at prg.monatStart of prg.Jahr. For each member, filling begins at the first day marked
' "markiert" and writes pattern entries day by day until the stop rule chosen by the radio buttons
' ends it. Day marks in field 0 are cleared as the walk passes them.
Imports DravaVik.ModInit

Public Class FormAutomatik

    Private Sub FormAutomatik_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Filling only when the list is empty avoids duplicate items if the load runs again on an
        ' existing list.
        If ComboBoxAutomatik.Items.Count = 0 Then
            For i = 1 To 100
                ComboBoxAutomatik.Items.Add(automatik(i).Name)
            Next
            ComboBoxAutomatik.SelectedIndex = 0
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub ButtonFüllen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFüllen.Click
        Dim count As Integer = 0
        Dim anzahlFüllungen As Integer = 1
        Dim Jahr As Integer = prg.Jahr
        Dim Monat As Integer = prg.monatStart
        ' automatik is indexed from 1, so the combo index is shifted by one to match the order
        ' used in Load.
        Dim AnzahlTage As Integer = automatik(ComboBoxAutomatik.SelectedIndex + 1).AnzahlTage
        Dim fertig As Boolean = False
        Dim first As Boolean = False
        ' Per-member state is reset inside the loop, so each member starts from their own first
        ' marked day.
        For Each instance As Class_Mitglieder In ma.Values
            anzahlFüllungen = 1
            Jahr = prg.Jahr
            Monat = prg.monatStart
            fertig = False
            first = False
            count = 0
            For i = 1 To 12
                For j As Integer = 1 To Date.DaysInMonth(Jahr, Monat)
                    ' Once the first marked day is found, first stays true, so later days continue
                    ' the pattern even if unmarked, until fertig is set.
                    If (instance.tag(j, Monat, 0) = "markiert" Or first) And Not fertig Then
                        first = True
                        ' count advances even when rights or an existing entry block the write, so
                        ' later days stay aligned with the pattern.
                        count += 1
                        'Weder Chef(21) noch Planender(17) -> es wird nur im eigenen Plan geplant
                        If Rechte(user, 21) = 1 Or Rechte(user, 17) = 1 Or (Rechte(user, 13) = 1 And instance.name = benutzer(user, 0)) Then ' user 13 zum Planen berechtigt
                            If instance.tag(j, Monat, 1) = "" Or CheckBoxÜberschreiben.Checked Then
                                If automatik(ComboBoxAutomatik.SelectedIndex + 1)(count) = "Kein Eintrag" Then
                                    instance.tag(j, Monat, 1) = ""
                                Else
                                    instance.tag(j, Monat, 1) = automatik(ComboBoxAutomatik.SelectedIndex + 1)(count)
                                End If
                                If My.Settings.Planen Then
                                    instance.tag(j, Monat, 2) = "geplant"
                                Else
                                    instance.tag(j, Monat, 2) = "eingetragen"
                                End If
                            End If
                        End If
                        ' Example: AnzahlTage 7 and two fills under RadioButton1. After day 7,
                        ' count wraps and anzahlFüllungen becomes 2. After day 14 it becomes 3,
                        ' which exceeds 2 and stops the fill.
                        If count = AnzahlTage Then
                            count = 0
                            anzahlFüllungen += 1
                            If RadioButton1.Checked Then
                                If anzahlFüllungen > NumericUpDownAnzahlFüllungen.Value Then fertig = True
                            End If
                        End If
                        ' Under RadioButton2, filling ends on the last day of the month in which
                        ' it is active.
                        If RadioButton2.Checked And j = Date.DaysInMonth(Jahr, Monat) Then fertig = True
                    End If
                    ' The mark is cleared on every walked day, whether or not that day was filled.
                    instance.tag(j, Monat, 0) = ""
                Next
                ' Wraps into January of the next year, so a November start runs through October of
                ' the following year.
                Monat += 1
                If Monat > 12 Then
                    Jahr += 1
                    Monat = 1
                End If
            Next
        Next
        Close()
    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the options dialog on tab index 5, and this form closes once the dialog returns.
        FormOptionen.TabControl1.SelectedIndex = 5
        FormOptionen.ShowDialog()
        Me.Close()
    End Sub
End Class
