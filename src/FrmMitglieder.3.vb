' Copies working-time settings and member details from the form's controls into member objects.
' The transfer button, after a Yes confirmation, writes the same twelve monthly target times and
' seven weekday times into every entry of ModInit.ma. The other handlers write one control at a
' time into the selected member, ModInit.maSel, when a control loses focus or its selection
' changes. These handlers depend on maSel already pointing to a member object, and an edit is
' stored only when one of these events fires.
Option Explicit On
Option Strict On


Partial Public Class FrmMitglieder
    Inherits System.Windows.Forms.Form

    'Übernimmt die Sollzeiten auf alle Mitarbeiter
    Private Sub ButtonSollzeitenÜbertragen_Click(sender As Object, e As EventArgs) Handles ButtonSollzeitenÜbertragen.Click

        Dim mitarbeiter As Class_Mitglieder
        ' Nothing is changed unless the user answers Yes. Answering No or closing the dialog
        ' leaves every member as it was.
        If MessageBox.Show("Wollen Sie wirklich diese Sollzeiten auf alle Mitarbeiter übertragen?", "Sollzeiten", MessageBoxButtons.YesNo) = vbYes Then

            ' The controls are read again for each member, so every entry in ma gets identical
            ' values and any earlier per-member settings are overwritten.
            For Each mitarbeiter In ModInit.ma.Values

                ' Months are indexed 1 to 12, and index 0 is never written here. TimeSpan takes
                ' hours and minutes that may exceed a day: 160 hours and 30 minutes gives 6 days
                ' 16:30, which is 160.5 hours in total. CInt rounds the Decimal spinner values to
                ' whole numbers.
                mitarbeiter.ArbeitszeitMonat(1) = New TimeSpan(CInt(NumericUpDownStunden1.Value), CInt(NumericUpDownMinunten1.Value), 0)
                mitarbeiter.ArbeitszeitMonat(2) = New TimeSpan(CInt(NumericUpDownStunden2.Value), CInt(NumericUpDownMinunten2.Value), 0)
                mitarbeiter.ArbeitszeitMonat(3) = New TimeSpan(CInt(NumericUpDownStunden3.Value), CInt(NumericUpDownMinunten3.Value), 0)
                mitarbeiter.ArbeitszeitMonat(4) = New TimeSpan(CInt(NumericUpDownStunden4.Value), CInt(NumericUpDownMinunten4.Value), 0)
                mitarbeiter.ArbeitszeitMonat(5) = New TimeSpan(CInt(NumericUpDownStunden5.Value), CInt(NumericUpDownMinunten5.Value), 0)
                mitarbeiter.ArbeitszeitMonat(6) = New TimeSpan(CInt(NumericUpDownStunden6.Value), CInt(NumericUpDownMinunten6.Value), 0)
                mitarbeiter.ArbeitszeitMonat(7) = New TimeSpan(CInt(NumericUpDownStunden7.Value), CInt(NumericUpDownMinunten7.Value), 0)
                mitarbeiter.ArbeitszeitMonat(8) = New TimeSpan(CInt(NumericUpDownStunden8.Value), CInt(NumericUpDownMinunten8.Value), 0)
                mitarbeiter.ArbeitszeitMonat(9) = New TimeSpan(CInt(NumericUpDownStunden9.Value), CInt(NumericUpDownMinunten9.Value), 0)
                mitarbeiter.ArbeitszeitMonat(10) = New TimeSpan(CInt(NumericUpDownStunden10.Value), CInt(NumericUpDownMinunten10.Value), 0)
                mitarbeiter.ArbeitszeitMonat(11) = New TimeSpan(CInt(NumericUpDownStunden11.Value), CInt(NumericUpDownMinunten11.Value), 0)
                mitarbeiter.ArbeitszeitMonat(12) = New TimeSpan(CInt(NumericUpDownStunden12.Value), CInt(NumericUpDownMinunten12.Value), 0)

                'Die Arbeitszeit pro Tag
                mitarbeiter.ArbeitszeitMontag = DateTimePickerMo.Value.TimeOfDay
                ' Only the TimeOfDay part of each picker is kept and its date is ignored. A picker
                ' showing 08:15 yields 8 hours 15 minutes, so a daily time always stays below 24
                ' hours.
                mitarbeiter.ArbeitszeitDienstag = DateTimePickerDi.Value.TimeOfDay
                mitarbeiter.ArbeitszeitMittwoch = DateTimePickerMi.Value.TimeOfDay
                mitarbeiter.ArbeitszeitDonnerstag = DateTimePickerDo.Value.TimeOfDay
                mitarbeiter.ArbeitszeitFreitag = DateTimePickerFr.Value.TimeOfDay
                mitarbeiter.ArbeitszeitSamstag = DateTimePickerSa.Value.TimeOfDay
                mitarbeiter.ArbeitszeitSonntag = DateTimePickerSo.Value.TimeOfDay

            Next

        End If

    End Sub

    Private Sub DateTimePickerMo_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerMo.ValueChanged

    End Sub

    Private Sub NumericUpDownRestZeitStd_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRestZeitStd.ValueChanged

    End Sub

    Private Sub NumericUpDownRestÜZeitStd_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRestÜZeitStd.ValueChanged

    End Sub

    ''' <summary>
    ''' The weekday comes from the combo box index, where 0 is Monday through 6 is Sunday. Index 7
    ''' also writes Sunday. Any other index, including -1 when nothing is selected, changes nothing.
    ''' </summary>
    Private Sub DateTimePickerUrlaubZeit_LostFocus(sender As Object, e As EventArgs) Handles DateTimePickerUrlaubZeit.LostFocus

        'Arbeitszeit für den jeweiligen Wochentag übernehmen
        Select Case ComboBoxWochentag.SelectedIndex

            'Montag
            Case 0
                maSel.ArbeitszeitMontag = DateTimePickerUrlaubZeit.Value.TimeOfDay

                'Dienstag
            Case 1
                maSel.ArbeitszeitDienstag = DateTimePickerUrlaubZeit.Value.TimeOfDay
                'Mittwoch
            Case 2
                maSel.ArbeitszeitMittwoch = DateTimePickerUrlaubZeit.Value.TimeOfDay
                'Donnerstag
            Case 3
                maSel.ArbeitszeitDonnerstag = DateTimePickerUrlaubZeit.Value.TimeOfDay
                'Freitag
            Case 4
                maSel.ArbeitszeitFreitag = DateTimePickerUrlaubZeit.Value.TimeOfDay
                'Samstag
            Case 5
                maSel.ArbeitszeitSamstag = DateTimePickerUrlaubZeit.Value.TimeOfDay
                'Sonntag
            Case 6
                maSel.ArbeitszeitSonntag = DateTimePickerUrlaubZeit.Value.TimeOfDay
            Case 7
                maSel.ArbeitszeitSonntag = DateTimePickerUrlaubZeit.Value.TimeOfDay
            Case Else

        End Select

    End Sub

    Private Sub DateTimePickerUrlaubZeit_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerUrlaubZeit.ValueChanged

    End Sub

    Private Sub NumericUpDownRestPunkte_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRestPunkte.ValueChanged

    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox1.SelectedIndexChanged

        'Die aktivierten Monate setzen
        Dim i As Int32
        ' List item i-1 maps to month i, so checking item 0 sets MonatAktiv(1). The list must hold
        ' at least 12 items, or GetItemChecked throws ArgumentOutOfRangeException.
        For i = 1 To 12
            ModInit.maSel.MonatAktiv(i) = CheckedListBox1.GetItemChecked(i - 1)
        Next

    End Sub

    Private Sub TextBoxKürzel_TextChanged(sender As Object, e As EventArgs) Handles TextBoxKürzel.TextChanged

    End Sub

    Private Sub TextBoxKürzel_LostFocus(sender As Object, e As EventArgs) Handles TextBoxKürzel.LostFocus
        ' While the box is disabled, leaving it never overwrites the stored NameKurz.
        If TextBoxKürzel.Enabled Then
            ModInit.maSel.NameKurz = TextBoxKürzel.Text
        End If
    End Sub

    Private Sub TextBoxMail_TextChanged(sender As Object, e As EventArgs) Handles TextBoxMail.TextChanged

    End Sub

    Private Sub TextBoxMail_LostFocus(sender As Object, e As EventArgs) Handles TextBoxMail.LostFocus
        ' As with the short name, the mail address is written only while the box is enabled.
        If TextBoxMail.Enabled Then
            ModInit.maSel.Mail = TextBoxMail.Text
        End If
    End Sub

    ''' <summary>
    ''' Toggling a check box on the item that is already selected does not raise
    ''' SelectedIndexChanged. Repeating the loop when focus leaves stores the final check states
    ''' anyway.
    ''' </summary>
    Private Sub CheckedListBox1_LostFocus(sender As Object, e As EventArgs) Handles CheckedListBox1.LostFocus

        'Die aktivierten Monate setzen
        Dim i As Int32
        For i = 1 To 12
            ModInit.maSel.MonatAktiv(i) = CheckedListBox1.GetItemChecked(i - 1)
        Next

    End Sub



End Class
