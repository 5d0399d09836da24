''' <summary>
''' Paints and switches a column of owner-drawn tab buttons on the left of FrmMain and keeps their
''' captions. addLinks appends captions that the default property textLinks returns by index.
''' TabButtonLinksPaint paints one button into a Graphics from its caption and the stored left
''' selection. selectButtonLinks stores a new selection, refreshes the visible button picture boxes
''' so they repaint with it, and then shows the panel and display mode that belong to that button.
''' The counters behind count and countLinks are Shared, so all instances advance the same totals
''' while each instance fills its own arrays.
''' </summary>
Public Class ClassTabPage
    Private i1, i2 As Integer
    Private feld1(), feld2() As String
    Private Shared share1, share2 As Integer

    Property TabpageRechtsSelect() As Integer
        Get
            Return i1
        End Get
        Set(ByVal value As Integer)
            i1 = value
        End Set
    End Property

    Property TabpageLinksSelect() As Integer
        Get
            Return i2
        End Get
        Set(ByVal value As Integer)
            i2 = value
        End Set
    End Property

    Shared Property count() As Integer

        Get
            Return share1

        End Get

        Set(ByVal value As Integer)

            share1 = value

        End Set

    End Property

    Shared Property countLinks() As Integer

        Get
            Return share2

        End Get

        Set(ByVal value As Integer)

            share2 = value

        End Set

    End Property


    ''' <summary>
    ''' Default property, so an instance can be indexed directly. Before the first addLinks call
    ''' feld2 is Nothing, and any access throws. After that, nr must stay within the bounds addLinks
    ''' has grown.
    ''' </summary>
    Default Property textLinks(ByVal nr As Integer) As String
        Get
            Return feld2(nr)
        End Get
        Set(ByVal value As String)
            feld2(nr) = value
        End Set
    End Property

    Sub add(ByVal buttonName As String)

        count = count + 1
        ' After the first add, count is 1 and feld1 gets upper bound 2. The name goes into slot 1,
        ' so slot 0 stays empty.
        ReDim Preserve feld1(count + 1)
        feld1(count) = buttonName
    End Sub
    Sub addLinks(ByVal buttonName As String)

        countLinks = countLinks + 1
        ReDim Preserve feld2(countLinks + 1)
        ' After the first addLinks, countLinks is 1, feld2 gets upper bound 2 and the caption
        ' lands in slot 0. Captions are therefore numbered from 0, and caption 0 is drawn as the
        ' title button.
        feld2(countLinks - 1) = buttonName
    End Sub



    Sub TabButtonLinksPaint(ByVal gr As Graphics, ByVal größe As Size, ByVal button As Integer)
        ' SetBlendTriangularShape uses this to place the strongest color 30 percent of the way
        ' down each vertical background gradient.
        Const GradTriangularBlend As Single = 0.3
        Dim rec As Rectangle
        ' Every button is painted with the size of PictureBoxTabPageLinks1, starting at 0,0.
        rec.Size = FrmMain.PictureBoxTabPageLinks1.Size
        Dim Schrift As New System.Drawing.Font("Arial", 10, FontStyle.Bold)

        ' Button 0 always uses the design title colors, whatever the selection. Other buttons use
        ' the active caption gradient when selected and the inactive one otherwise.
        If button = 0 Then
            'Titel Tab
            Dim backBrushRect As New Drawing2D.LinearGradientBrush(rec, design.ColorTitel1, design.ColorTitel2, Drawing2D.LinearGradientMode.Vertical)
            'Create the gradient with the triangular blend factors
            backBrushRect.SetBlendTriangularShape(GradTriangularBlend)
            'Draw the background gradient
            gr.FillRectangle(backBrushRect, rec)
            'format legt die Position des Strings fest
            Dim format As New StringFormat
            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Center
            ' The caption is drawn in the shadow color at offsets of one and then two pixels, and
            ' the text color goes on top at two pixels. The visible shadow therefore sits one
            ' pixel up and to the left of the text.
            rec.X = rec.X + 1
            rec.Y = rec.Y + 1
            Dim farbe1 As New SolidBrush(design.ColorTitelSchatten)
            gr.DrawString(textLinks(button), Schrift, farbe1, sf.RecToRecF(rec), format)
            rec.X = rec.X + 1
            rec.Y = rec.Y + 1
            gr.DrawString(textLinks(button), Schrift, farbe1, sf.RecToRecF(rec), format)
            Dim farbe As New SolidBrush(design.ColorTitelText)

            gr.DrawString(textLinks(button), Schrift, farbe, sf.RecToRecF(rec), format)
            farbe.Dispose()
            farbe1.Dispose()
            format.Dispose()
            backBrushRect.Dispose()

        ElseIf TabpageLinksSelect = button Then
            'anwählen
            Dim backBrushRect As New Drawing2D.LinearGradientBrush(rec, SystemColors.GradientActiveCaption, Color.White, Drawing2D.LinearGradientMode.Vertical)
            'Create the gradient with the triangular blend factors
            backBrushRect.SetBlendTriangularShape(GradTriangularBlend)
            'Draw the background gradient
            gr.FillRectangle(backBrushRect, rec)
            'format legt die Position des Strings fest
            Dim format As New StringFormat
            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Center
            rec.X = rec.X + 1
            rec.Y = rec.Y + 1
            Dim farbe1 As New SolidBrush(design.ColorTitelSchatten)
            gr.DrawString(textLinks(button), Schrift, farbe1, sf.RecToRecF(rec), format)
            rec.X = rec.X + 1
            rec.Y = rec.Y + 1
            gr.DrawString(textLinks(button), Schrift, farbe1, sf.RecToRecF(rec), format)
            Dim farbe As New SolidBrush(design.ColorTitelText)

            gr.DrawString(textLinks(button), Schrift, farbe, sf.RecToRecF(rec), format)
            farbe.Dispose()
            farbe1.Dispose()
            format.Dispose()
            backBrushRect.Dispose()


        Else
            Dim backBrushRect As New Drawing2D.LinearGradientBrush(rec, SystemColors.GradientInactiveCaption, Color.White, Drawing2D.LinearGradientMode.Vertical)
            'Deactivated
            'Create the gradient with the triangular blend factors
            backBrushRect.SetBlendTriangularShape(GradTriangularBlend)
            'Draw the background gradient
            gr.FillRectangle(backBrushRect, rec)
            'format legt die Position des Strings fest
            Dim deActiveGradient As New System.Drawing.Drawing2D.LinearGradientBrush(rec, SystemColors.GrayText, SystemColors.GrayText, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
            Dim format As New StringFormat
            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Center
            ' Unselected buttons draw their caption once in GrayText, with no shadow, so rec stays
            ' at 0,0.
            gr.DrawString(textLinks(button), Schrift, deActiveGradient, sf.RecToRecF(rec), format)
            deActiveGradient.Dispose()
            format.Dispose()
            backBrushRect.Dispose()

        End If

        ' Width and height subtract the current offset. On a 100 by 30 button, the title or
        ' selected case sits at 2,2 and gets a 97 by 27 outline, while an unselected one gets 99
        ' by 29 from 0,0. Either way, the right and bottom sides fall on pixel 99 and pixel 29.
        gr.DrawRectangle(System.Drawing.Pens.Black, rec.X, rec.Y, rec.Width - rec.X - 1, rec.Height - rec.Y - 1)
        Schrift.Dispose()


    End Sub


    Sub selectButtonLinks(ByVal button As Integer)
        ' This parses as (TabpageLinksSelect = button) = False, so the block runs only when the
        ' selection changes.
        If TabpageLinksSelect = button = False Then
            TabpageLinksSelect = button
            With FrmMain

                ' The new index is stored before these refreshes, so the visible buttons repaint
                ' with the new selection.
                If (.PictureBoxTabPageLinks2.Visible) Then .PictureBoxTabPageLinks2.Refresh()
                If (.PictureBoxTabPageLinks3.Visible) Then .PictureBoxTabPageLinks3.Refresh()
                If (.PictureBoxTabPageLinks4.Visible) Then .PictureBoxTabPageLinks4.Refresh()
                If (.PictureBoxTabPageLinks5.Visible) Then .PictureBoxTabPageLinks5.Refresh()
                If (.PictureBoxTabPageLinks6.Visible) Then .PictureBoxTabPageLinks6.Refresh()


                ' All four panels and the month-delete menu item are hidden first. The chosen case
                ' then shows its own panel, so at most one panel remains visible.
                If (.PanelTabPageLinks1.Visible) Then .PanelTabPageLinks1.Visible = False
                If (.PanelTabPageLinks2.Visible) Then .PanelTabPageLinks2.Visible = False
                If (.PanelTabPageLinks3.Visible) Then .PanelTabPageLinks3.Visible = False
                If (.PanelTabPageLinks4.Visible) Then .PanelTabPageLinks4.Visible = False
                .ToolStripMenuItemMonatLöschen.Visible = False

                ' Buttons 4 and 5 share PanelTabPageLinks4. Button 4 enables the employee
                ' statistics list and radio button for Statistik, and button 5 disables them for
                ' Schichtplan. Any other value leaves every panel hidden.
                Select Case button
                    Case 1
                        .PanelTabPageLinks1.BringToFront()
                        .PanelTabPageLinks1.Visible = True
                        prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan

                    Case 2
                        .PanelTabPageLinks2.BringToFront()
                        .PanelTabPageLinks2.Visible = True
                        ' When Rechte(user, 33) is 0, the user is pinned to their own entry. The
                        ' item equal to benutzer(user, 0) is selected by the same index in both
                        ' employee lists, so both lists must hold the same order. The time-account
                        ' list is then disabled.
                        If Rechte(user, 33) = 0 Then
                            For i As Integer = 0 To .ListBoxMitarbeiterZeitkonten.Items.Count - 1
                                If .ListBoxMitarbeiterZeitkonten.Items(i) = benutzer(user, 0) Then
                                    .ListBoxMitarbeiterZeitkonten.SelectedIndex = i
                                    .ListBoxMitarbeiter.SelectedIndex = i
                                End If
                            Next
                            .ListBoxMitarbeiterZeitkonten.Enabled = False
                        Else
                            .ListBoxMitarbeiterZeitkonten.Enabled = True
                        End If

                        .ToolStripMenuItemMonatLöschen.Visible = True
                        My.Settings.AnzeigeMitarbeiter = True
                        .RadioButtonMitarbeiter.Checked = True
                        .RadioButtonStatistikMitarbeiter.Checked = True
                        prg.Anzeige = ClassProgramm.MyAnzeige.Zeiten
                        prg.setTeamMitarbeiterButtons(True)
                    Case 3
                        .PanelTabPageLinks3.BringToFront()
                        .PanelTabPageLinks3.Visible = True
                        prg.Anzeige = ClassProgramm.MyAnzeige.Punkte
                        ClassAnzeige.InitAnzeige()

                    Case 4
                        .PanelTabPageLinks4.BringToFront()
                        .ListBoxStatistikMitarbeiter.Enabled = True
                        .RadioButtonStatistikMitarbeiter.Enabled = True

                        .PanelTabPageLinks4.Visible = True
                        prg.Anzeige = ClassProgramm.MyAnzeige.Statistik
                        ClassAnzeige.InitAnzeige()
                    Case 5
                        .PanelTabPageLinks4.BringToFront()
                        .ListBoxStatistikMitarbeiter.Enabled = False
                        .RadioButtonStatistikMitarbeiter.Enabled = False

                        .PanelTabPageLinks4.Visible = True
                        prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan
                        prg.setTeamMitarbeiterButtons(False)
                        ClassAnzeige.InitAnzeige()

                End Select

            End With
        End If

        ' This check runs even when the selection did not change. Clicking the already selected
        ' Dienstplan button therefore still reruns the team-button setup or InitAnzeige.
        If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan Then
            If FrmMain.RadioButtonMitarbeiter.Checked And My.Settings.DienstplanTeamGewählt Then
                prg.setTeamMitarbeiterButtons(False)
            Else
                ClassAnzeige.InitAnzeige()
            End If

        End If

    End Sub


End Class
