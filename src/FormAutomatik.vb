' Fills a pattern of entries into each member's days in a twelve-month window that starts at
' prg.monatStart. The load handler lists the first 100 automatik patterns. Combo index k selects
' automatik(k + 1). The fill handler starts at a member's first day tagged "markiert" and writes
' the pattern's entries in a cycle. It stops after a chosen number of repetitions or at the end of
' that month. It clears all marks, then closes the form.
Option Strict On
Option Explicit On
Public Class FormAutomatik

    Private Sub FormAutomatik_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBoxAutomatik.Items.Clear()
        If ComboBoxAutomatik.Items.Count = 0 Then
            Dim i As Integer
            For i = 1 To 100
                ComboBoxAutomatik.Items.Add(automatik(i).Name)
            Next

            ' Index 0 selects automatik(1), because the fill handler adds 1 to the index.
            ComboBoxAutomatik.SelectedIndex = 0


        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Close()

    End Sub

    Private Sub ButtonFüllen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFüllen.Click

        Dim indexAutomatik As Integer
        Dim Anzahl As Integer
        Dim i, ii, iii As Integer
        iii = 1
        i = prg.jahr
        ii = prg.monatStart

        Anzahl = automatik(Me.ComboBoxAutomatik.SelectedIndex + 1).AnzahlTage


        Dim nole As Boolean
        Dim markiert As Boolean
        nole = False
        markiert = False

        ' The counters and flags are reset per member, so each member's fill starts at that
        ' member's own first marked day.
        For Each pair As Class_Mitglieder In ma.Values


            iii = 1
            i = prg.jahr
            ii = prg.monatStart
            nole = False
            markiert = False
            indexAutomatik = 0

            Dim n As Integer
            For n = 1 To 12
                Dim z, tage As Integer
                tage = Date.DaysInMonth(i, ii)
                For z = 1 To tage

                    ' Once markiert is true it stays true, so days after the first mark continue
                    ' the pattern whether they are marked or not, until nole is set.
                    If (pair.tag(z, ii, 0) = "markiert" Or markiert) And nole = False Then
                        markiert = True

                        ' The index advances even on days the rights or overwrite check skips, so
                        ' the pattern stays aligned with the calendar.
                        indexAutomatik += 1

                        If (Rechte(user, 21) = 1 Or Rechte(user, 17) = 1 Or (Rechte(user, 13) = 1 And pair.name = benutzer(user, 0))) AndAlso (pair.tag(z, ii, 1) = "" Or Me.CheckBoxÜberschreiben.Checked = True) Then

                            If automatik(Me.ComboBoxAutomatik.SelectedIndex + 1)(indexAutomatik) = "Kein Eintrag" Then
                                pair.tag(z, ii, 1) = ""
                            Else
                                pair.tag(z, ii, 1) = automatik(Me.ComboBoxAutomatik.SelectedIndex + 1)(indexAutomatik)
                            End If




                            If My.Settings.Planen = True Then
                                pair.tag(z, ii, 2) = "geplant"
                            Else
                                pair.tag(z, ii, 2) = "eingetragen"
                            End If

                        End If
                        ' Example with Anzahl 3, a limit of 2 and RadioButton1: day 5 is marked,
                        ' so days 5 to 10 get entries 1,2,3,1,2,3. Then iii becomes 3, which is
                        ' greater than 2, and filling ends.
                        If indexAutomatik = Anzahl Then
                            indexAutomatik = 0
                            iii += 1
                            If Me.RadioButton1.Checked = True And iii > Me.NumericUpDownAnzahlFüllungen.Value Then
                                nole = True

                            End If
                        End If

                        If Me.RadioButton2.Checked = True And z = Date.DaysInMonth(i, ii) Then
                            nole = True
                        End If

                    End If
                    ' Clears the mark on every visited day, filled or not.
                    pair.tag(z, ii, 0) = ""

                Next
                ii += 1
                If ii > 12 Then
                    i += 1
                    ii = 1
                End If
            Next

        Next


        Me.Close()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        FormOptionen.TabControl1.SelectedIndex = 5
        FormOptionen.ShowDialog()
        Me.Close()

    End Sub
End Class
