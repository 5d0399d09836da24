' Edits one day's entries of maSel, selected by prg.tag and prg.monat, which must be set before
' the form loads. Load copies stored time spans and a remark into the controls, OK writes them
' back to the same slots, and Cancel leaves them unchanged. Both buttons close the form and
' repaint the main form's picture box.
Option Strict Off
Option Explicit On
Public Class FrmZeiteingaben

    Private Sub FrmZeiteingaben_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each stored TimeSpan is added to today's date because the pickers hold full DateTime
        ' values. Slots 1 to 8 alternate between the Von and Bis pickers for four intervals.
        DateTimePickerVon1.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 1))
        DateTimePickerBis1.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 2))
        DateTimePickerVon2.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 3))
        DateTimePickerBis2.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 4))
        DateTimePickerVon3.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 5))
        DateTimePickerBis3.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 6))
        DateTimePickerVon4.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 7))
        DateTimePickerBis4.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 8))

        ' Slots 9 to 12 and 15 to 18 are never read or written by this form.
        DateTimePickerZuwachsAnwesenheit.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 19))
        DateTimePickerAbzugAnwesenheit.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 20))

        DateTimePickerÜZuwachs.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 13))
        DateTimePickerÜAbzug.Value = Today.Add(maSel.zeiten(prg.tag, prg.monat, 14))

        ' The remark is cut to its first 255 characters; shorter text passes through unchanged.
        TextBoxBemerkung.Text = Strings.Left(maSel.tag(prg.tag, prg.monat, 3), 255)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        ' Only the time of day is kept, so the date part added on load drops out. For example, a
        ' picker showing 08:30 stores 08:30:00.
        maSel.zeiten(prg.tag, prg.monat, 1) = DateTimePickerVon1.Value.TimeOfDay
        maSel.zeiten(prg.tag, prg.monat, 2) = DateTimePickerBis1.Value.TimeOfDay
        maSel.zeiten(prg.tag, prg.monat, 3) = DateTimePickerVon2.Value.TimeOfDay
        maSel.zeiten(prg.tag, prg.monat, 4) = DateTimePickerBis2.Value.TimeOfDay
        maSel.zeiten(prg.tag, prg.monat, 5) = DateTimePickerVon3.Value.TimeOfDay
        maSel.zeiten(prg.tag, prg.monat, 6) = DateTimePickerBis3.Value.TimeOfDay
        maSel.zeiten(prg.tag, prg.monat, 7) = DateTimePickerVon4.Value.TimeOfDay
        maSel.zeiten(prg.tag, prg.monat, 8) = DateTimePickerBis4.Value.TimeOfDay

        maSel.zeiten(prg.tag, prg.monat, 19) = DateTimePickerZuwachsAnwesenheit.Value.TimeOfDay
        maSel.zeiten(prg.tag, prg.monat, 20) = DateTimePickerAbzugAnwesenheit.Value.TimeOfDay

        maSel.zeiten(prg.tag, prg.monat, 13) = DateTimePickerÜZuwachs.Value.TimeOfDay
        maSel.zeiten(prg.tag, prg.monat, 14) = DateTimePickerÜAbzug.Value.TimeOfDay

        ' The remark is stored at full length; the 255-character cut happens only on load.
        maSel.tag(prg.tag, prg.monat, 3) = TextBoxBemerkung.Text

        Me.Close()
        ' Refresh forces the main form's picture box to repaint with the updated values.
        My.Forms.FrmMain.PictureBox1.Refresh()
    End Sub

    Private Sub ButtonAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbbruch.Click
        ' Closes without writing anything back, but still repaints the main form's picture box.
        Me.Close()
        My.Forms.FrmMain.PictureBox1.Refresh()
    End Sub

    Private Sub DateTimePickerVon1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerVon1.ValueChanged

    End Sub
End Class
