''' <summary>
''' Lets the user manage a shared array of holiday entries, feiertag, which is declared outside this
''' class. Each entry's name is the key that links a list box item to its array slot. On load, every
''' named entry goes into the active or inactive list box according to its enable flag. The buttons
''' then flip that flag between 1 and 0, or fill a free slot with a new entry dated from the
''' calendar. Choosing a state in the combo box resets every flag from a fixed name table, and
''' closing the form names any unnamed slots and repaints FrmMain's PictureBox1. Slot 0 is never
''' touched, because every loop starts at 1.
''' </summary>
Public Class FrmFeiertage

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each slot with an empty name gets its short date string as its name, so ButtonNeu will later
    ''' treat that slot as free only if its art is Nothing.
    ''' </summary>
    Private Sub FrmFeiertage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim i As Integer
        For i = 1 To feiertag.GetUpperBound(0) - 1
            If feiertag(i).name = "" Then
                feiertag(i).name = feiertag(i).datum.ToShortDateString
            End If
        Next
        ' Repaints the main form's picture box so it shows the changed enable flags.
        FrmMain.PictureBox1.Refresh()
    End Sub

    Private Sub FrmFeiertage_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Opens the help file of FrmMain's HelpProvider1 at the "Feiertage" keyword index entry.
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Feiertage")
    End Sub

    Private Sub FormFeiertage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, k As Integer
        ListBoxAktiv.Items.Clear()
        ListBoxInaktiv.Items.Clear()
        For i = 1 To feiertag_ende
            If feiertag(i).name <> "" Then
                ' Names must be unique for the buttons to find the right slot, so any later entry
                ' with the same name gets Str(i) appended in the array itself. For example, if
                ' entries 2 and 5 are both "X", entry 5 becomes "X 2", because Str puts a leading
                ' space before a positive number.
                For k = i + 1 To feiertag_ende
                    If feiertag(k).name = feiertag(i).name Then feiertag(k).name = feiertag(k).name & Str(i)
                Next

                ' Only an enable value of 1 counts as active; any other value puts the entry in
                ' the inactive list.
                If feiertag(i).enable = 1 Then
                    ListBoxAktiv.Items.Add(feiertag(i).name)
                Else
                    ListBoxInaktiv.Items.Add(feiertag(i).name)
                End If
            End If
        Next i
        ' The combo handler acts only for an index above 0, so selecting index 0 here leaves the
        ' loaded flags unchanged.
        ComboBoxLänder.SelectedIndex = 0
    End Sub

    Private Sub ButtonNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNeu.Click
        Dim i As Integer
        Dim coll_error As Boolean = False
        ' For strings, > "" is true for any non-empty text, so a blank name does nothing.
        If TextBoxBezeichnung.Text > "" Then
            ' A name that already exists shows a message and blocks the insert, which keeps names
            ' usable as keys.
            For i = 1 To feiertag.GetUpperBound(0) - 1
                If feiertag(i).name = TextBoxBezeichnung.Text Then
                    coll_error = True
                    MsgBox("Dieser Feiertag ist schon vorhanden. Wählen Sie einen anderen Namen!")
                    Exit For
                End If
            Next
            If coll_error = False Then
                For i = 1 To feiertag.GetUpperBound(0) - 1
                    ' A slot counts as free when its name is empty or its art is Nothing; for a
                    ' String, "= Nothing" is also true for "". The first free slot takes the new
                    ' entry.
                    If feiertag(i).name = "" Or feiertag(i).art = Nothing Then
                        ' Raises the upper bound used by the Load and combo loops, so they can
                        ' reach the added entry.
                        feiertag_ende += 1
                        feiertag(i).name = TextBoxBezeichnung.Text
                        feiertag(i).text = TextBoxBezeichnung.Text
                        ' The date comes from the start of the calendar's current selection.
                        feiertag(i).datum = MonthCalendar1.SelectionStart
                        feiertag(i).enable = 1
                        ' New entries get typ 3 and art "Feiertag" and start out active.
                        feiertag(i).typ = 3
                        feiertag(i).art = "Feiertag"
                        ListBoxAktiv.Items.Add(feiertag(i).name)
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        ' Closing raises FormClosing, which names empty slots and repaints the main form.
        Me.Close()
    End Sub


    Private Sub ButtonAktiv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAktiv1.Click
        Dim i As Integer
        ' If nothing is selected, nothing happens.
        If Not IsNothing(ListBoxInaktiv.SelectedItem) Then
            For i = 1 To feiertag.GetUpperBound(0) - 1
                If feiertag(i).name <> "" Then
                    If feiertag(i).name = ListBoxInaktiv.SelectedItem Then
                        ' The matching entry is enabled and its name moves from the inactive list
                        ' to the active list.
                        feiertag(i).enable = 1
                        ListBoxAktiv.Items.Add(feiertag(i).name)
                        ListBoxInaktiv.Items.Remove(feiertag(i).name)
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub ButtonInaktiv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInaktiv1.Click
        Dim i As Integer
        ' This is the reverse of ButtonAktiv1: it disables the entry and stops at the first slot
        ' whose name matches.
        If Not IsNothing(ListBoxAktiv.SelectedItem) Then
            For i = 1 To feiertag.GetUpperBound(0) - 1
                If feiertag(i).name <> "" Then
                    If feiertag(i).name = ListBoxAktiv.SelectedItem Then
                        feiertag(i).enable = 0
                        ListBoxInaktiv.Items.Add(feiertag(i).name)
                        ListBoxAktiv.Items.Remove(feiertag(i).name)
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The calendar date is read only when ButtonNeu is clicked.
    ''' </summary>
    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged

    End Sub

    Private Sub ComboBoxLänder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLänder.SelectedIndexChanged
        Dim stellung As String = ComboBoxLänder.SelectedItem.ToString()
        Dim i As Integer
        ' Index 0 leaves every flag as it is; any other state rewrites all of them.
        If ComboBoxLänder.SelectedIndex > 0 Then
            For i = 1 To feiertag_ende
                ' Every entry is cleared first, so user-added entries and names not listed below
                ' end up inactive. For example, "Fronleichnam" is enabled for "Bayern" but stays
                ' at 0 for "Berlin".
                feiertag(i).enable = 0
                ' These names, together with those in the next branch, are enabled for every
                ' state.
                If feiertag(i).name = "Neujahr" Or feiertag(i).name = "Karfreitag" Or feiertag(i).name = "Ostermontag" Or feiertag(i).name = "Maifeiertag" Or feiertag(i).name = "Chr. Himmelfahrt" Then
                    feiertag(i).enable = 1
                ElseIf feiertag(i).name = "Pfingstmontag" Or feiertag(i).name = "Tag der dt. Einheit" Or feiertag(i).name = "1. Weihnachtsfeiertag" Or feiertag(i).name = "2. Weihnachtsfeiertag" Then
                    feiertag(i).enable = 1
                ElseIf feiertag(i).name = "Hl. Drei Könige" Then
                    ' Matching compares the combo item's text exactly, so the item text must equal
                    ' these strings character for character.
                    If stellung = "Baden Württemberg" Or stellung = "Bayern" Or stellung = "Sachsen-Anhalt" Then
                        feiertag(i).enable = 1
                    End If
                ElseIf feiertag(i).name = "Int. Frauentag" Then
                    If stellung = "Berlin" Or stellung = "Mecklenburg-Vorpommern" Then
                        feiertag(i).enable = 1
                    End If
                ElseIf feiertag(i).name = "Ostersonntag" Or feiertag(i).name = "Pfingstsonntag" Then
                    If stellung = "Brandenburg" Then
                        feiertag(i).enable = 1
                    End If
                ElseIf feiertag(i).name = "Fronleichnam" Then
                    If stellung = "Baden Württemberg" Or stellung = "Bayern" Or stellung = "Hessen" Or stellung = "Nordrhein-Westfalen" Or stellung = "Rheinland-Pfalz" Or stellung = "Hessen" Or stellung = "Saarland" Or stellung = "Sachsen" Or stellung = "Thüringen" Then
                        feiertag(i).enable = 1
                    End If
                ElseIf feiertag(i).name = "Mariahimmelfahrt" Then
                    If stellung = "Bayern" Or stellung = "Saarland" Then
                        feiertag(i).enable = 1
                    End If
                ElseIf feiertag(i).name = "Weltkindertag" Then
                    If stellung = "Thüringen" Then
                        feiertag(i).enable = 1
                    End If
                ElseIf feiertag(i).name = "Reformationstag" Then
                    If stellung = "Brandenburg" Or stellung = "Bremen" Or stellung = "Hamburg" Or stellung = "Mecklenburg-Vorpommern" Or stellung = "Niedersachsen" Or stellung = "Sachsen" Or stellung = "Schleswig-Holstein" Or stellung = "Sachsen-Anhalt" Or stellung = "Thüringen" Then
                        feiertag(i).enable = 1
                    End If
                ElseIf feiertag(i).name = "Allerheiligen" Then
                    If stellung = "Baden Württemberg" Or stellung = "Bayern" Or stellung = "Nordrhein-Westfalen" Or stellung = "Rheinland-Pfalz" Or stellung = "Saarland" Then
                        feiertag(i).enable = 1
                    End If
                ElseIf feiertag(i).name = "Buß- und Bettag" Then
                    If stellung = "Sachsen" Then
                        feiertag(i).enable = 1
                    End If
                End If
            Next
            ' Rebuilds both lists from the new flags using the same rule as Load, but without
            ' renaming duplicates.
            ListBoxAktiv.Items.Clear()
            ListBoxInaktiv.Items.Clear()
            For i = 1 To feiertag_ende
                If feiertag(i).name <> "" Then
                    If feiertag(i).enable = 1 Then
                        ListBoxAktiv.Items.Add(feiertag(i).name)
                    Else
                        ListBoxInaktiv.Items.Add(feiertag(i).name)
                    End If
                End If
            Next i

        End If
    End Sub
End Class
