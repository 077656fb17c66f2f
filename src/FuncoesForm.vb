''' <summary>
''' Embeds child forms in the main window, rescales control trees to the screen, clears input
''' fields, colours controls from a skin bitmap, sets a control's text by name on an open form,
''' paints rounded borders and animates forms in and out. The resize routines share varRatio: the
''' first one called fills it from the primary screen's working area against a 1024 by 576 base, and
''' later calls reuse it. The clearing, skinning and text-setting entry points each walk a form's
''' Controls and hand tab controls, panels and group boxes to private helpers, which repeat the same
''' type checks one level down and recurse further. Skin colours are read afresh on each call from
''' fixed pixel rows of one bitmap column, chosen by the skin position.
''' </summary>
Module FuncoesForm
    ''' <summary>
    ''' Screen ratio shared by the resize routines. A zero mHeight means not yet computed; the first
    ''' call to pnl_Resolucao, Form_Resolucao or Form_Relosucao_p fills both fields from the primary
    ''' screen's working area, and they then stay fixed for the life of the process.
    ''' </summary>
    Public varRatio As New CRatio
    ''' <summary>
    ''' Last form handed to openChildForm.
    ''' </summary>
    Private currentForm As Form = Nothing

    ''' <summary>
    ''' Hosts a form inside f_Principal2.pnlBody so that it fills the panel. Forms added earlier are
    ''' not removed from the panel here.
    ''' </summary>
    Sub openChildForm(ByVal childForm As Form)
        currentForm = childForm

        ' WinForms refuses to add a top-level form to another control's collection, so TopLevel
        ' must be turned off before the Controls.Add below.
        childForm.TopLevel = False
        childForm.Dock = DockStyle.Fill
        f_Principal2.pnlBody.Controls.Add(childForm)
        ' Puts the new form above any earlier children of pnlBody in z-order, so it is the one
        ' seen.
        childForm.BringToFront()
        childForm.Show()
    End Sub


    ''' <summary>
    ''' Marks every TextBox in the tree with a yellow background, no border and a red frame on its
    ''' parent's surface. Panels, tab controls and group boxes are recursed into. Tab pages are
    ''' reached because the recursion on a TabControl walks its pages, and TabPage derives from
    ''' Panel.
    ''' </summary>
    Public Sub Form_SetObjectPropriedade(ByRef varForm As Object)
        ' varForm and the index are both late bound, so any object with a Controls collection can
        ' be passed and members are resolved at run time.
        For I As Object = 0 To varForm.Controls.Count - 1
            If TypeOf (varForm.Controls(I)) Is Panel Then
                Form_SetObjectPropriedade(varForm.Controls(I))
            End If
            If TypeOf (varForm.Controls(I)) Is TabControl Then
                Form_SetObjectPropriedade(varForm.Controls(I))
            End If
            If TypeOf (varForm.Controls(I)) Is GroupBox Then
                Form_SetObjectPropriedade(varForm.Controls(I))
            End If
            If TypeOf (varForm.Controls(I)) Is TextBox Then
                With CType(varForm.Controls(I), TextBox)
                    .BackColor = Color.Yellow
                    .BorderStyle = BorderStyle.None
                    ' DrawRectangle covers width+1 by height+1 pixels, so this rectangle traces a
                    ' one-pixel ring just outside the box. A 100 by 20 box at (10, 20) gives (9,
                    ' 19, 101, 21), which covers x 9 to 110 while the box spans x 10 to 109.
                    Dim var_rect As New Rectangle(.Left - 1, .Top - 1, .Width + 1, .Height + 1)
                    Dim g As Graphics = .Parent.CreateGraphics
                    g.DrawRectangle(Pens.Red, var_rect)
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lays out the destination tree varPanelD from the origin tree varPanelO, matching children by
    ''' index, so the destination needs the same child order and at least as many children. When no
    ''' multipliers are passed they become origin size over varSizeD, and the destination takes
    ''' varSizeD's size. An origin 800 high and 1200 wide with varSizeD 400 by 600 gives multipliers
    ''' 2 and 2 and a destination 400 by 600.
    ''' </summary>
    Public Sub Form_Resolucao(ByRef varPanelO As Control, ByRef varPanelD As Control, ByVal varSizeD As Size, Optional ByVal varMultH As Double = 0, Optional ByVal varMultW As Double = 0)
        ' Fills the shared ratio on first use from the primary screen's working area, measured
        ' against a 1024 by 576 base.
        If varRatio.mHeight = 0 Then
            varRatio.mHeight = Screen.PrimaryScreen.WorkingArea.Height / 576
            varRatio.mWidth = Screen.PrimaryScreen.WorkingArea.Width / 1024
        End If

        ' Both multipliers must be zero for them to be derived. Recursive calls pass the parent's
        ' multipliers, so nested containers keep the outer scale and are sized by their parent's
        ' loop rather than here.
        If varMultH = 0 And varMultW = 0 Then
            varMultH = varPanelO.Height / varSizeD.Height
            varMultW = varPanelO.Width / varSizeD.Width

            varPanelD.Height = varPanelO.Height / varMultH
            varPanelD.Width = varPanelO.Width / varMultW
        End If

        For I As Integer = 0 To varPanelO.Controls.Count - 1
            ' Each destination child takes the origin child's bounds divided by the multipliers.
            ' With multiplier 2, an origin child at Top 100 and 50 high lands at Top 50 and 25
            ' high. The Double results are stored in Integer properties with VB's rounding.
            varPanelD.Controls(I).Height = varPanelO.Controls(I).Height / varMultH
            varPanelD.Controls(I).Width = varPanelO.Controls(I).Width / varMultW

            varPanelD.Controls(I).Top = varPanelO.Controls(I).Top / varMultH
            varPanelD.Controls(I).Left = varPanelO.Controls(I).Left / varMultW

            ' Grid columns are also matched by index, each width divided by the width multiplier.
            ' RowTemplate height only affects rows that are created after this point.
            If TypeOf (varPanelO.Controls(I)) Is DataGridView Then

                Dim Grid As DataGridView = varPanelD.Controls(I)
                Dim Grid01 As DataGridView = varPanelO.Controls(I)

                For ID As Integer = 0 To Grid.Columns.Count - 1 Step 1

                    Grid.Columns(ID).Width = Grid01.Columns(ID).Width / varMultW

                Next

                Grid.RowTemplate.Height = Grid01.RowTemplate.Height / varMultH

            End If

            If TypeOf (varPanelD.Controls(I)) Is TabControl Then
                ' The destination TabControl must be a PN_Tab, or this conversion throws. Its
                ' header size is set to 1 by 1, then each tab page is matched by index with the
                ' origin's page and laid out with the same multipliers.
                Dim varTabDes As PN_Tab = varPanelD.Controls(I)
                varTabDes.ItemSize = New Size(1, 1)
                For j As Integer = 0 To varPanelO.Controls(I).Controls.Count - 1

                    Form_Resolucao(varPanelO.Controls(I).Controls(j), varPanelD.Controls(I).Controls(j), varSizeD, varMultH, varMultW)

                Next

            End If


            ' Panels, types derived from Panel and group boxes recurse with the inherited
            ' multipliers. The loop only runs when the origin container has children, and because
            ' every value is recomputed from the origin, each pass writes the same bounds.
            If TypeOf (varPanelD.Controls(I)) Is Panel Or TypeOf (varPanelD.Controls(I)) Is GroupBox Then
                For j As Integer = 0 To varPanelO.Controls(I).Controls.Count - 1

                    Form_Resolucao(varPanelO.Controls(I), varPanelD.Controls(I), varSizeD, varMultH, varMultW)

                Next
            End If

        Next

    End Sub


    ''' <summary>
    ''' Scales a destination form from an origin form by the screen ratio instead of a target size.
    ''' With a 1920 by 1040 working area the ratios are 1040 / 576 ≈ 1.806 and 1920 / 1024 = 1.875,
    ''' so an origin 400 wide and 300 high becomes 750 wide and about 542 high.
    ''' </summary>
    Public Sub Form_Relosucao_p(ByRef varFormO As Form, ByRef varFormD As Form)
        If varRatio.mHeight = 0 Then
            varRatio.mHeight = Screen.PrimaryScreen.WorkingArea.Height / 576
            varRatio.mWidth = Screen.PrimaryScreen.WorkingArea.Width / 1024
        End If

        varFormD.Height = varFormO.Height * varRatio.mHeight
        varFormD.Width = varFormO.Width * varRatio.mWidth

        ' Walks the destination's children and reads the origin's child at the same index, so the
        ' origin must have at least as many controls in the same order.
        For I As Integer = 0 To varFormD.Controls.Count - 1
            varFormD.Controls(I).Height = varFormO.Controls(I).Height * varRatio.mHeight
            varFormD.Controls(I).Width = varFormO.Controls(I).Width * varRatio.mWidth

            varFormD.Controls(I).Top = varFormO.Controls(I).Top * varRatio.mHeight
            varFormD.Controls(I).Left = varFormO.Controls(I).Left * varRatio.mWidth


            If TypeOf (varFormD.Controls(I)) Is TabControl Then
                ' Tab pages go to Form_Resolucao_pr with the screen ratio as both multipliers.
                ' Those are nonzero, which skips that routine's own resizing, so only the page's
                ' children are multiplied by the ratio.
                Dim varTabDes As PN_Tab = varFormD.Controls(I)
                varTabDes.ItemSize = New Size(1, 1)
                For j As Integer = 0 To varFormD.Controls(I).Controls.Count - 1

                    Form_Resolucao_pr(varFormO.Controls(I).Controls(j), varFormD.Controls(I).Controls(j), varFormO.Controls(I).Size, varRatio.mHeight, varRatio.mWidth)


                Next

            End If



            ' Panels and group boxes go through Form_Resolucao_pr the same way, with their
            ' children multiplied by the ratio. The container itself was already scaled by the
            ' lines above.
            If TypeOf (varFormD.Controls(I)) Is Panel Or TypeOf (varFormD.Controls(I)) Is GroupBox Then
                For j As Integer = 0 To varFormD.Controls(I).Controls.Count - 1
                    Form_Resolucao_pr(varFormO.Controls(I), varFormD.Controls(I), varFormO.Controls(I).Size, varRatio.mHeight, varRatio.mWidth)
                Next
            End If

        Next
    End Sub

    ''' <summary>
    ''' Follows the same walk as Form_Resolucao, but children's bounds, grid column widths and
    ''' row-template heights are multiplied by the multipliers instead of divided. With both
    ''' multipliers zero they are still derived as origin size over varSizeD, and the destination
    ''' takes varSizeD's size. The calls in this module pass the screen ratio.
    ''' </summary>
    Public Sub Form_Resolucao_pr(ByRef varPanelO As Control, ByRef varPanelD As Control, ByVal varSizeD As Size, Optional ByVal varMultH As Double = 0, Optional ByVal varMultW As Double = 0)

        If varMultH = 0 And varMultW = 0 Then
            varMultH = varPanelO.Height / varSizeD.Height
            varMultW = varPanelO.Width / varSizeD.Width

            varPanelD.Height = varPanelO.Height / varMultH
            varPanelD.Width = varPanelO.Width / varMultW
        End If

        For I As Integer = 0 To varPanelO.Controls.Count - 1
            ' With width multiplier 1.875, an origin child 160 wide at Left 40 becomes 300 wide at
            ' Left 75.
            varPanelD.Controls(I).Height = varPanelO.Controls(I).Height * varMultH
            varPanelD.Controls(I).Width = varPanelO.Controls(I).Width * varMultW

            varPanelD.Controls(I).Top = varPanelO.Controls(I).Top * varMultH
            varPanelD.Controls(I).Left = varPanelO.Controls(I).Left * varMultW


            If TypeOf (varPanelO.Controls(I)) Is DataGridView Then

                Dim Grid As DataGridView = varPanelD.Controls(I)
                Dim Grid01 As DataGridView = varPanelO.Controls(I)

                For ID As Integer = 0 To Grid.Columns.Count - 1 Step 1

                    Grid.Columns(ID).Width = Grid01.Columns(ID).Width * varMultW

                Next

                Grid.RowTemplate.Height = Grid01.RowTemplate.Height * varMultH

            End If

            If TypeOf (varPanelD.Controls(I)) Is TabControl Then
                ' The conversion throws for any TabControl that is not a PN_Tab. Pages are matched
                ' by index with the origin's pages.
                Dim varTabDes As PN_Tab = varPanelD.Controls(I)
                varTabDes.ItemSize = New Size(1, 1)
                For j As Integer = 0 To varPanelO.Controls(I).Controls.Count - 1

                    Form_Resolucao_pr(varPanelO.Controls(I).Controls(j), varPanelD.Controls(I).Controls(j), varSizeD, varMultH, varMultW)

                Next

            End If


            If TypeOf (varPanelD.Controls(I)) Is Panel Or TypeOf (varPanelD.Controls(I)) Is GroupBox Then
                For j As Integer = 0 To varPanelO.Controls(I).Controls.Count - 1

                    Form_Resolucao_pr(varPanelO.Controls(I), varPanelD.Controls(I), varSizeD, varMultH, varMultW)

                Next
            End If

        Next

    End Sub


    ''' <summary>
    ''' Scales the panel and its children in place by the screen ratio, so a second call on the same
    ''' panel scales it again. With a width ratio of 1366 / 1024 ≈ 1.334, a panel 300 wide becomes
    ''' 400. With varSoFilhos only the children are scaled (a nested panel already scaled by its parent).
    ''' </summary>
    Public Sub pnl_Resolucao(ByRef varPanelO As Object, Optional ByVal varSoFilhos As Boolean = False)
        If varRatio.mHeight = 0 Then
            varRatio.mHeight = Screen.PrimaryScreen.WorkingArea.Height / 576
            varRatio.mWidth = Screen.PrimaryScreen.WorkingArea.Width / 1024
        End If

        If Not varSoFilhos Then
            varPanelO.Width = varPanelO.Width * varRatio.mWidth
            varPanelO.Height = varPanelO.Height * varRatio.mHeight
        End If
        ' varPanelO is typed Object, so Controls, Top and Width resolve at run time and any
        ' control with a Controls collection can be passed.
        For I As Object = 0 To varPanelO.Controls.Count - 1
            varPanelO.Controls(I).Top = varPanelO.Controls(I).Top * varRatio.mHeight

            varPanelO.Controls(I).Left = varPanelO.Controls(I).Left * varRatio.mWidth
            ' DateTimePicker children are only moved. Their size is kept, and nothing inside them
            ' is visited.
            If TypeOf (varPanelO.Controls(I)) Is DateTimePicker Then

            Else
                varPanelO.Controls(I).Width = varPanelO.Controls(I).Width * varRatio.mWidth


                varPanelO.Controls(I).Height = varPanelO.Controls(I).Height * varRatio.mHeight


                If TypeOf (varPanelO.Controls(I)) Is DataGridView Then

                    Dim Grid As DataGridView = varPanelO.Controls(I)

                    For ID As Integer = 0 To Grid.Columns.Count - 1 Step 1

                        ' Column widths are scaled in place, so at width ratio 1.875 an 80-pixel
                        ' column becomes 150.
                        Grid.Columns(ID).Width = Grid.Columns(ID).Width * varRatio.mWidth

                    Next

                    Grid.RowTemplate.Height = Grid.RowTemplate.Height * varRatio.mHeight

                End If

                If TypeOf (varPanelO.Controls(I)) Is TabControl Then
                    ' The TabControl must be a PN_Tab for this conversion. Each tab page is then
                    ' scaled as a whole, since varSoFilhos stays False, before its own children
                    ' are scaled.
                    Dim varTabDes As PN_Tab = varPanelO.Controls(I)
                    varTabDes.ItemSize = New Size(1, 1)
                    For j As Object = 0 To varPanelO.Controls(I).Controls.Count - 1

                        pnl_Resolucao(varPanelO.Controls(I).Controls(j))

                    Next

                End If

                If TypeOf (varPanelO.Controls(I)) Is Panel Or TypeOf (varPanelO.Controls(I)) Is GroupBox Then
                    For j As Object = 0 To varPanelO.Controls(I).Controls.Count - 1
                        ' A child panel or group tagged "NaoRedimencionar" has already been
                        ' resized and moved above. The tag only keeps its own children from being
                        ' scaled. Any other has its children scaled once.
                        If varPanelO.Controls(I).tag = "NaoRedimencionar" Then
                            Exit For
                        End If
                        pnl_Resolucao(varPanelO.Controls(I), True)
                        Exit For

                    Next
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Empties the input controls directly on a form and hands tab controls, group boxes and panels
    ''' to the helpers below, which recurse further. Text boxes, PN_Text, masked boxes and grids at
    ''' this level are cleared only when varTexts is True; labels, combo boxes and nested containers
    ''' are cleared in any case. Each optional default, True Or True, evaluates to True.
    ''' </summary>
    Public Sub LimpaForm(ByRef varForm As Form, Optional ByVal varTexts As Boolean = True Or True, Optional ByVal varLabels As Boolean = True Or True, Optional ByVal varComboBox As Boolean = True Or True, Optional ByVal varGrids As Boolean = True Or True)
        For I As Integer = 0 To varForm.Controls.Count - 1
            If TypeOf (varForm.Controls(I)) Is TextBox And varTexts Then
                varForm.Controls(I).Text = ""
            End If

            If TypeOf (varForm.Controls(I)) Is PN_Text And varTexts Then
                varForm.Controls(I).Text = ""
            End If

            If TypeOf (varForm.Controls(I)) Is MaskedTextBox And varTexts Then
                varForm.Controls(I).Text = ""
            End If

            ' Labels whose name begins with "L" keep their caption, and all other labels are
            ' blanked. LSet(name, 1) yields the first character, or one space for an empty name.
            If TypeOf (varForm.Controls(I)) Is Label Then
                If LSet(varForm.Controls(I).Name, 1) <> "L" Then varForm.Controls(I).Text = ""
            End If

            ' SelectedIndex -1 drops the selection. The Text reset then also clears anything typed
            ' into an editable combo box.
            If TypeOf (varForm.Controls(I)) Is ComboBox Then
                Dim varCom As ComboBox = varForm.Controls(I)
                varCom.SelectedIndex = -1
                varCom.Text = ""
            End If

            ' An unbound grid loses its rows. A bound grid's rows cannot be cleared directly, so
            ' its DataSource is dropped instead, which empties it.
            If TypeOf (varForm.Controls(I)) Is DataGridView And varTexts Then
                Dim Grid As DataGridView = varForm.Controls(I)
                If IsNothing(Grid.DataSource) Then
                    Grid.Rows.Clear()
                Else
                    Grid.DataSource = Nothing
                    Grid.Refresh()
                End If
            End If
            If TypeOf (varForm.Controls(I)) Is TabControl Then
                Dim varTab As TabControl = varForm.Controls(I)
                Limpa_Form_Tab(varTab)
            End If

            If TypeOf (varForm.Controls(I)) Is GroupBox Then
                Dim varGrp As GroupBox = varForm.Controls(I)
                Limpa_Form_Grp(varGrp)
            End If

            ' TypeOf Is Panel also matches types derived from Panel, such as FlowLayoutPanel and
            ' TableLayoutPanel, so these are cleared through Limpa_Form_Pnl as well.
            If TypeOf (varForm.Controls(I)) Is Panel Then
                Dim varGrp As Panel = varForm.Controls(I)
                Limpa_Form_Pnl(varGrp)
            End If

        Next I
    End Sub

    ''' <summary>
    ''' Clears the controls placed directly on each tab page, with the same rules as LimpaForm but
    ''' no varTexts switch, and recurses into nested tab controls, group boxes and panels. The tab
    ''' pages themselves never go through Limpa_Form_Pnl, so its list of skipped names does not
    ''' apply to them.
    ''' </summary>
    Private Sub Limpa_Form_Tab(ByRef varTab As TabControl)
        Dim varTabName As String = varTab.Name

        Dim varControlCollection As TabControl.ControlCollection
        varControlCollection = varTab.Controls

        For Each Ct As Windows.Forms.Control In varControlCollection
            For Each Ca As Object In Ct.Controls
                If TypeOf (Ca) Is TextBox Then
                    Ca.Text = ""

                End If

                If TypeOf (Ca) Is PN_Text Then
                    Ca.Text = ""

                End If

                If TypeOf (Ca) Is MaskedTextBox Then
                    Ca.Text = ""

                End If

                If TypeOf (Ca) Is Label Then
                    If LSet(Ca.Name, 1) <> "L" Then Ca.Text = ""
                End If

                If TypeOf (Ca) Is ComboBox Then
                    Dim varCom As ComboBox = Ca
                    varCom.SelectedIndex = -1
                    varCom.Text = ""
                End If

                If TypeOf (Ca) Is DataGridView Then
                    Dim Grid As DataGridView = Ca

                    If IsNothing(Grid.DataSource) Then
                        ' If Rows.Clear throws, the remaining checks for this control are skipped
                        ' and the loop moves on to the next one.
                        Try
                            Grid.Rows.Clear()
                        Catch ex As Exception
                            Continue For
                        End Try

                    Else
                        Grid.DataSource = Nothing
                        Grid.Refresh()
                    End If
                End If

                If TypeOf (Ca) Is TabControl Then
                    Dim varTab2 As TabControl = Ca
                    Limpa_Form_Tab(varTab2)
                    Ca = varTab2
                End If

                If TypeOf (Ca) Is GroupBox Then
                    Dim varGrp As GroupBox = Ca
                    Limpa_Form_Grp(varGrp)
                    Ca = varGrp
                End If

                If TypeOf (Ca) Is Panel Then
                    Dim varGrp As Panel = Ca
                    Limpa_Form_Pnl(varGrp)
                    Ca = varGrp
                End If

            Next


        Next


    End Sub

    ''' <summary>
    ''' Group-box counterpart of Limpa_Form_Tab. It applies the same rules to the group's direct
    ''' children and recurses into nested containers.
    ''' </summary>
    Private Sub Limpa_Form_Grp(ByRef varGrp As GroupBox)
        Dim varControlCollection As Control.ControlCollection
        varControlCollection = varGrp.Controls

        For Each Ctrl As Windows.Forms.Control In varControlCollection
            If TypeOf (Ctrl) Is TextBox Then
                Ctrl.Text = ""

            End If

            If TypeOf (Ctrl) Is PN_Text Then
                Ctrl.Text = ""

            End If

            If TypeOf (Ctrl) Is MaskedTextBox Then
                Ctrl.Text = ""

            End If

            If TypeOf (Ctrl) Is Label Then
                If LSet(Ctrl.Name, 1) <> "L" Then Ctrl.Text = ""
            End If

            If TypeOf (Ctrl) Is ComboBox Then
                Dim varCom As ComboBox = Ctrl
                varCom.SelectedIndex = -1
                varCom.Text = ""
            End If

            If TypeOf (Ctrl) Is DataGridView Then
                Dim Grid As DataGridView = Ctrl

                If IsNothing(Grid.DataSource) Then
                    Grid.Rows.Clear()
                Else
                    Grid.DataSource = Nothing
                    Grid.Refresh()
                End If
            End If

            If TypeOf (Ctrl) Is TabControl Then
                Dim varTab2 As TabControl = Ctrl
                Limpa_Form_Tab(varTab2)
                Ctrl = varTab2
            End If

            If TypeOf (Ctrl) Is GroupBox Then
                Dim varGrp2 As GroupBox = Ctrl
                Limpa_Form_Grp(varGrp2)
                Ctrl = varGrp2
            End If

            If TypeOf (Ctrl) Is Panel Then
                Dim varGrp2 As Panel = Ctrl
                Limpa_Form_Pnl(varGrp2)
                Ctrl = varGrp2
            End If

        Next

    End Sub

    ''' <summary>
    ''' Panels named barTitulo, barRodape or pnlTitulo are left untouched together with everything
    ''' inside them, so their captions survive a clear.
    ''' </summary>
    Private Sub Limpa_Form_Pnl(ByRef varGrp As Panel)
        If varGrp.Name = "barTitulo" Or varGrp.Name = "barRodape" Or varGrp.Name = "pnlTitulo" Then Exit Sub
        Dim varControlCollection As Control.ControlCollection
        varControlCollection = varGrp.Controls

        For Each Ctrl As Windows.Forms.Control In varControlCollection

            If TypeOf (Ctrl) Is TextBox Then
                Ctrl.Text = ""

            End If

            If TypeOf (Ctrl) Is PN_Text Then
                Ctrl.Text = ""

            End If

            If TypeOf (Ctrl) Is MaskedTextBox Then
                Ctrl.Text = ""

            End If

            If TypeOf (Ctrl) Is Label Then
                If LSet(Ctrl.Name, 1) <> "L" Then Ctrl.Text = ""
            End If

            If TypeOf (Ctrl) Is ComboBox Then
                Dim varCom As ComboBox = Ctrl
                varCom.SelectedIndex = -1
                varCom.Text = ""
            End If

            If TypeOf (Ctrl) Is DataGridView Then
                Dim Grid As DataGridView = Ctrl
                If IsNothing(Grid.DataSource) Then
                    Grid.Rows.Clear()
                Else
                    Grid.DataSource = Nothing
                    Grid.Refresh()
                End If
            End If

            If TypeOf (Ctrl) Is TabControl Then
                Dim varTab2 As TabControl = Ctrl
                Limpa_Form_Tab(varTab2)
                Ctrl = varTab2
            End If

            If TypeOf (Ctrl) Is GroupBox Then
                Dim varGrp2 As GroupBox = Ctrl
                Limpa_Form_Grp(varGrp2)
                Ctrl = varGrp2
            End If

            If TypeOf (Ctrl) Is Panel Then
                Dim varGrp2 As Panel = Ctrl
                Limpa_Form_Pnl(varGrp2)
                Ctrl = varGrp2
            End If

        Next

    End Sub

    ''' <summary>
    ''' Colours a form from column 41 × varPosicao + 5 of Skin\001.bmp; position 3 reads column 128,
    ''' and a column beyond the bitmap's width is replaced by column 0. Row 50 gives the form
    ''' background, row 0 the title and footer bars and grid headers, row 85 the text colour, and
    ''' row 90 the colour for "l" labels, grid backgrounds and bordered flat buttons. Any exception
    ''' ends the skinning silently and keeps the colours already applied.
    ''' </summary>
    Public Sub Skin_Form(ByRef varForm As Form, ByVal varPosicao As Integer)
        Try
            Dim varProximo As Long = (41 * varPosicao) + 5
            Dim bmpN As New Bitmap(Image.FromFile(Path_Local(App_Path() + "\Skin\001.bmp")))

            Dim varLimite As Long = bmpN.Width
            If varProximo > varLimite Then varProximo = 0

            Dim R As Integer = bmpN.GetPixel(varProximo, 50).R
            Dim G As Integer = bmpN.GetPixel(varProximo, 50).G
            Dim B As Integer = bmpN.GetPixel(varProximo, 50).B
            Dim varCorF As Color = Color.FromArgb(R, G, B)
            varForm.BackColor = varCorF

            ' R, G and B are reused for the row-0 colour, and the grid header is later built from
            ' them, so these assignments must stay before the control loop.
            R = bmpN.GetPixel(varProximo, 0).R
            G = bmpN.GetPixel(varProximo, 0).G
            B = bmpN.GetPixel(varProximo, 0).B
            Dim varCorT As Color = Color.FromArgb(R, G, B)

            Dim Rt As Integer = bmpN.GetPixel(varProximo, 85).R
            Dim Gt As Integer = bmpN.GetPixel(varProximo, 85).G
            Dim Bt As Integer = bmpN.GetPixel(varProximo, 85).B
            Dim varCorTx As Color = Color.FromArgb(Rt, Gt, Bt)


            Dim Rb As Integer = bmpN.GetPixel(varProximo, 90).R
            Dim Gb As Integer = bmpN.GetPixel(varProximo, 90).G
            Dim Bb As Integer = bmpN.GetPixel(varProximo, 90).B
            Dim varCorL As Color = Color.FromArgb(Rb, Gb, Bb)

            bmpN.Dispose()


            For varCont As Integer = 0 To varForm.Controls.Count - 1
                ' Matched by name rather than type, so any control called barTitulo or barRodape
                ' gets the bar colour.
                If varForm.Controls(varCont).Name = "barTitulo" Then
                    varForm.Controls(varCont).BackColor = varCorT
                End If

                If varForm.Controls(varCont).Name = "barRodape" Then
                    varForm.Controls(varCont).BackColor = varCorT
                End If

                If TypeOf (varForm.Controls(varCont)) Is Label Then
                    ' Only transparent labels take the text colour; a label with its own
                    ' background keeps its fore colour. Labels whose name starts with "l" then
                    ' receive the row-90 background.
                    If varForm.Controls(varCont).BackColor = Color.Transparent Then varForm.Controls(varCont).ForeColor = varCorTx

                    If LSet(varForm.Controls(varCont).Name, 1) = "l" Then

                        varForm.Controls(varCont).BackColor = varCorL

                    End If

                End If

                If TypeOf (varForm.Controls(varCont)) Is ListBox Then

                    varForm.Controls(varCont).BackColor = varForm.BackColor
                    varForm.Controls(varCont).ForeColor = varCorTx
                End If

                If TypeOf (varForm.Controls(varCont)) Is TreeView Then

                    varForm.Controls(varCont).BackColor = varForm.BackColor
                End If

                If TypeOf (varForm.Controls(varCont)) Is CheckBox Then
                    varForm.Controls(varCont).ForeColor = varCorTx
                End If

                If TypeOf (varForm.Controls(varCont)) Is RadioButton Then
                    Dim varRad As RadioButton = varForm.Controls(varCont)
                    If varRad.BackColor <> Color.Transparent Then varRad.BackColor = varForm.BackColor
                    varRad.FlatAppearance.CheckedBackColor = varForm.BackColor
                    varRad.FlatAppearance.MouseOverBackColor = varForm.BackColor
                End If

                If TypeOf (varForm.Controls(varCont)) Is DataGridView Then
                    Dim Grid As DataGridView = varForm.Controls(varCont)
                    Grid.BackgroundColor = varCorL
                    Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(R, G, B)
                    ' Alternating rows use the midpoint between the row-90 colour and white, and
                    ' default rows use (c + 750) / 4. For a channel of 100 these give 177.5 and
                    ' 212.5, which VB's round-half-to-even turns into 178 and 212.
                    Grid.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb((Rb + 255) / 2, (Gb + 255) / 2, (Bb + 255) / 2)
                    Grid.DefaultCellStyle.BackColor = Color.FromArgb((Rb + 750) / 4, (Gb + 750) / 4, (Bb + 750) / 4)
                End If

                If TypeOf (varForm.Controls(varCont)) Is PN_BotaoFlat Then
                    Dim varBt1 As New PN_BotaoFlat
                    varBt1 = varForm.Controls(varCont)
                    ' A bordered button gets the form background on hover and the row-90 colour at
                    ' rest. A borderless, transparent button uses the form background as its text
                    ' colour.
                    If varBt1.FlatAppearance.BorderSize > 0 Then
                        varBt1.FlatAppearance.MouseOverBackColor = varForm.BackColor
                        varBt1.BackColor = varCorL
                    Else
                        If varBt1.BackColor = Color.Transparent Then varBt1.ForeColor = varForm.BackColor
                    End If
                End If

                ' Each helper reopens the bitmap and sets the form background again before
                ' skinning its own children.
                If TypeOf (varForm.Controls(varCont)) Is Panel Then
                    Skin_FormP(varForm, varPosicao, varForm.Controls(varCont))

                End If

                If TypeOf (varForm.Controls(varCont)) Is TabControl Then
                    Skin_FormTab(varForm, varPosicao, varForm.Controls(varCont))

                End If

                If TypeOf (varForm.Controls(varCont)) Is GroupBox Then
                    Skin_FormG(varForm, varPosicao, varForm.Controls(varCont))
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Applies the skin to a panel's direct children and recurses through nested containers. It
    ''' differs from Skin_Form in three ways: a label named lblTitulo keeps its background, bordered
    ''' flat buttons only get the hover colour, and a borderless transparent button takes the
    ''' panel's own background as its text colour.
    ''' </summary>
    Private Sub Skin_FormP(ByRef varForm As Form, ByVal varPosicao As Integer, ByRef varPanel As Control)
        Try
            Dim varProximo As Long = (41 * varPosicao) + 5
            Dim bmpN As New Bitmap(Image.FromFile(Path_Local(App_Path() + "\Skin\001.bmp")))

            Dim varLimite As Long = bmpN.Width
            If varProximo > varLimite Then varProximo = 0

            Dim R As Integer = bmpN.GetPixel(varProximo, 50).R
            Dim G As Integer = bmpN.GetPixel(varProximo, 50).G
            Dim B As Integer = bmpN.GetPixel(varProximo, 50).B
            Dim varCorF As Color = Color.FromArgb(R, G, B)
            ' Sets the form background to the row-50 colour again. Every helper reads the same
            ' column, so the value matches the one Skin_Form set.
            varForm.BackColor = varCorF

            R = bmpN.GetPixel(varProximo, 0).R
            G = bmpN.GetPixel(varProximo, 0).G
            B = bmpN.GetPixel(varProximo, 0).B

            Dim Rt As Integer = bmpN.GetPixel(varProximo, 85).R
            Dim Gt As Integer = bmpN.GetPixel(varProximo, 85).G
            Dim Bt As Integer = bmpN.GetPixel(varProximo, 85).B
            Dim varCorTx As Color = Color.FromArgb(Rt, Gt, Bt)


            Dim Rb As Integer = bmpN.GetPixel(varProximo, 90).R
            Dim Gb As Integer = bmpN.GetPixel(varProximo, 90).G
            Dim Bb As Integer = bmpN.GetPixel(varProximo, 90).B

            bmpN.Dispose()

            Dim varControlCollection As Control.ControlCollection

            varControlCollection = varPanel.Controls


            For Each Ct As Object In varControlCollection
                If TypeOf (Ct) Is Label Then

                    ' Ct is typed Object, so these property accesses are late bound and resolve at
                    ' run time.
                    If Ct.BackColor = Color.Transparent Then Ct.ForeColor = varCorTx

                    If LSet(Ct.Name, 1) = "l" And Ct.Name.ToString <> "lblTitulo" Then

                        Ct.BackColor = Color.FromArgb(Rb, Gb, Bb)

                    End If

                End If

                If TypeOf (Ct) Is ListBox Then

                    Ct.BackColor = varForm.BackColor
                    Ct.ForeColor = varCorTx
                End If

                If TypeOf (Ct) Is TreeView Then
                    Ct.BackColor = varForm.BackColor
                End If

                If TypeOf (Ct) Is CheckBox Then
                    Ct.ForeColor = varCorTx
                End If

                If TypeOf (Ct) Is RadioButton Then
                    Dim varRad As RadioButton = Ct
                    If varRad.BackColor <> Color.Transparent Then varRad.BackColor = varForm.BackColor
                    varRad.FlatAppearance.CheckedBackColor = varForm.BackColor
                    varRad.FlatAppearance.MouseOverBackColor = varForm.BackColor
                End If

                If TypeOf (Ct) Is PN_BotaoFlat Then
                    Dim varBt1 As New PN_BotaoFlat
                    varBt1 = Ct
                    If varBt1.FlatAppearance.BorderSize > 0 Then
                        varBt1.FlatAppearance.MouseOverBackColor = Color.FromArgb(Rb, Gb, Bb)
                    Else
                        If varBt1.BackColor = Color.Transparent Then varBt1.ForeColor = varPanel.BackColor
                    End If
                End If


                If TypeOf (Ct) Is DataGridView Then
                    Dim Grid As DataGridView = Ct


                    Grid.BackgroundColor = Color.FromArgb(Rb, Gb, Bb)
                    Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(R, G, B)
                    Grid.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb((Rb + 255) / 2, (Gb + 255) / 2, (Bb + 255) / 2)
                    Grid.DefaultCellStyle.BackColor = Color.FromArgb((Rb + 750) / 4, (Gb + 750) / 4, (Bb + 750) / 4)

                End If

                If TypeOf (Ct) Is Panel Then
                    Skin_FormP(varForm, varPosicao, Ct)
                End If

                If TypeOf (Ct) Is TabControl Then
                    Skin_FormTab(varForm, varPosicao, Ct)
                End If

                If TypeOf (Ct) Is GroupBox Then
                    Skin_FormG(varForm, varPosicao, Ct)
                End If

            Next Ct

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Group-box version of Skin_FormP. Besides skinning the children, it paints the group's own
    ''' caption in the row-85 text colour.
    ''' </summary>
    Private Sub Skin_FormG(ByRef varForm As Form, ByVal varPosicao As Integer, ByRef varGroup As Control)

        Try
            Dim varProximo As Long = (41 * varPosicao) + 5
            Dim bmpN As New Bitmap(Image.FromFile(Path_Local(App_Path() + "\Skin\001.bmp")))

            Dim varLimite As Long = bmpN.Width
            If varProximo > varLimite Then varProximo = 0

            Dim R As Integer = bmpN.GetPixel(varProximo, 50).R
            Dim G As Integer = bmpN.GetPixel(varProximo, 50).G
            Dim B As Integer = bmpN.GetPixel(varProximo, 50).B
            Dim varCorF As Color = Color.FromArgb(R, G, B)
            varForm.BackColor = varCorF

            R = bmpN.GetPixel(varProximo, 0).R
            G = bmpN.GetPixel(varProximo, 0).G
            B = bmpN.GetPixel(varProximo, 0).B

            Dim Rt As Integer = bmpN.GetPixel(varProximo, 85).R
            Dim Gt As Integer = bmpN.GetPixel(varProximo, 85).G
            Dim Bt As Integer = bmpN.GetPixel(varProximo, 85).B
            Dim varCorTx As Color = Color.FromArgb(Rt, Gt, Bt)


            Dim Rb As Integer = bmpN.GetPixel(varProximo, 90).R
            Dim Gb As Integer = bmpN.GetPixel(varProximo, 90).G
            Dim Bb As Integer = bmpN.GetPixel(varProximo, 90).B

            bmpN.Dispose()

            varGroup.ForeColor = Color.FromArgb(Rt, Gt, Bt)

            Dim varControlCollection As Control.ControlCollection

            varControlCollection = varGroup.Controls


            For Each Ct As Object In varControlCollection
                If TypeOf (Ct) Is Label Then

                    If Ct.BackColor = Color.Transparent Then Ct.ForeColor = varCorTx

                    If LSet(Ct.Name, 1) = "l" And Ct.Name.ToString <> "lblTitulo" Then

                        Ct.BackColor = Color.FromArgb(Rb, Gb, Bb)

                    End If

                End If

                If TypeOf (Ct) Is ListBox Then
                    Ct.BackColor = varForm.BackColor
                    Ct.ForeColor = varCorTx
                End If

                If TypeOf (Ct) Is TreeView Then
                    Ct.BackColor = varForm.BackColor
                End If

                If TypeOf (Ct) Is CheckBox Then
                    Ct.ForeColor = varCorTx
                End If

                If TypeOf (Ct) Is RadioButton Then
                    Dim varRad As RadioButton = Ct
                    If varRad.BackColor <> Color.Transparent Then varRad.BackColor = varForm.BackColor
                    varRad.FlatAppearance.CheckedBackColor = varForm.BackColor
                    varRad.FlatAppearance.MouseOverBackColor = varForm.BackColor
                End If

                If TypeOf (Ct) Is PN_BotaoFlat Then
                    Dim varBt1 As New PN_BotaoFlat
                    varBt1 = Ct
                    If varBt1.FlatAppearance.BorderSize > 0 Then
                        varBt1.FlatAppearance.MouseOverBackColor = Color.FromArgb(Rb, Gb, Bb)
                    Else
                        If varBt1.BackColor = Color.Transparent Then varBt1.ForeColor = varGroup.BackColor
                    End If
                End If

                If TypeOf (Ct) Is DataGridView Then
                    Dim Grid As DataGridView = Ct


                    Grid.BackgroundColor = Color.FromArgb(Rb, Gb, Bb)
                    Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(R, G, B)
                    Grid.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb((Rb + 255) / 2, (Gb + 255) / 2, (Bb + 255) / 2)
                    Grid.DefaultCellStyle.BackColor = Color.FromArgb((Rb + 750) / 4, (Gb + 750) / 4, (Bb + 750) / 4)

                End If

                If TypeOf (Ct) Is Panel Then
                    Skin_FormP(varForm, varPosicao, Ct)

                End If

                If TypeOf (Ct) Is TabControl Then
                    Skin_FormTab(varForm, varPosicao, Ct)
                End If

                If TypeOf (Ct) Is GroupBox Then
                    Skin_FormG(varForm, varPosicao, Ct)
                End If

            Next Ct

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Gives each tab page the form background and skins the controls placed directly on the pages
    ''' with Skin_FormP's rules. A borderless transparent flat button takes the TabControl's
    ''' background as its text colour. Callers pass a Control, which is converted to TabControl when
    ''' the call binds.
    ''' </summary>
    Private Sub Skin_FormTab(ByRef varForm As Form, ByVal varPosicao As Integer, ByRef varTab2 As TabControl)
        Try
            Dim varProximo As Long = (41 * varPosicao) + 5
            Dim bmpN As New Bitmap(Image.FromFile(Path_Local(App_Path() + "\Skin\001.bmp")))

            Dim varLimite As Long = bmpN.Width
            If varProximo > varLimite Then varProximo = 0

            Dim R As Integer = bmpN.GetPixel(varProximo, 50).R
            Dim G As Integer = bmpN.GetPixel(varProximo, 50).G
            Dim B As Integer = bmpN.GetPixel(varProximo, 50).B
            Dim varCorF As Color = Color.FromArgb(R, G, B)
            varForm.BackColor = varCorF

            R = bmpN.GetPixel(varProximo, 0).R
            G = bmpN.GetPixel(varProximo, 0).G
            B = bmpN.GetPixel(varProximo, 0).B

            Dim Rt As Integer = bmpN.GetPixel(varProximo, 85).R
            Dim Gt As Integer = bmpN.GetPixel(varProximo, 85).G
            Dim Bt As Integer = bmpN.GetPixel(varProximo, 85).B
            Dim varCorTx As Color = Color.FromArgb(Rt, Gt, Bt)


            Dim Rb As Integer = bmpN.GetPixel(varProximo, 90).R
            Dim Gb As Integer = bmpN.GetPixel(varProximo, 90).G
            Dim Bb As Integer = bmpN.GetPixel(varProximo, 90).B

            bmpN.Dispose()

            For Each Ct As Windows.Forms.Control In varTab2.Controls
                Ct.BackColor = varForm.BackColor

                For Each Ca As Windows.Forms.Control In Ct.Controls
                    If TypeOf (Ca) Is Label Then
                        If Ca.BackColor = Color.Transparent Then Ca.ForeColor = varCorTx

                        If LSet(Ca.Name, 1) = "l" And Ca.Name.ToString <> "lblTitulo" Then

                            Ca.BackColor = Color.FromArgb(Rb, Gb, Bb)

                        End If

                    End If

                    If TypeOf (Ca) Is ListBox Then
                        Ca.BackColor = varForm.BackColor
                        Ca.ForeColor = varCorTx
                    End If

                    If TypeOf (Ca) Is TreeView Then
                        Ca.BackColor = varForm.BackColor
                    End If

                    If TypeOf (Ca) Is CheckBox Then
                        Ca.ForeColor = varCorTx
                    End If

                    If TypeOf (Ca) Is RadioButton Then
                        Dim varRad As RadioButton = Ca
                        If varRad.BackColor <> Color.Transparent Then varRad.BackColor = varForm.BackColor
                        varRad.FlatAppearance.CheckedBackColor = varForm.BackColor
                        varRad.FlatAppearance.MouseOverBackColor = varForm.BackColor
                    End If

                    If TypeOf (Ca) Is PN_BotaoFlat Then
                        Dim varBt1 As New PN_BotaoFlat
                        varBt1 = Ca
                        If varBt1.FlatAppearance.BorderSize > 0 Then
                            varBt1.FlatAppearance.MouseOverBackColor = Color.FromArgb(Rb, Gb, Bb)
                        Else
                            If varBt1.BackColor = Color.Transparent Then varBt1.ForeColor = varTab2.BackColor
                        End If
                    End If

                    If TypeOf (Ca) Is DataGridView Then
                        Dim Grid As DataGridView = Ca


                        Grid.BackgroundColor = Color.FromArgb(Rb, Gb, Bb)
                        Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(R, G, B)
                        Grid.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb((Rb + 255) / 2, (Gb + 255) / 2, (Bb + 255) / 2)
                        Grid.DefaultCellStyle.BackColor = Color.FromArgb((Rb + 750) / 4, (Gb + 750) / 4, (Bb + 750) / 4)

                    End If

                    If TypeOf (Ca) Is Panel Then

                        Skin_FormP(varForm, varPosicao, Ca)

                    End If

                    If TypeOf (Ca) Is TabControl Then

                        Skin_FormTab(varForm, varPosicao, Ca)

                    End If

                    If TypeOf (Ca) Is GroupBox Then

                        Skin_FormG(varForm, varPosicao, Ca)

                    End If
                Next Ca
            Next Ct


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns one skin colour for a position. varLinha 1 to 5 selects bitmap rows 1, 79, 85, 90
    ''' and 110, and any other value is used as the row itself, so 50 gives the form-background row.
    ''' If the file cannot be read or the pixel lies outside the bitmap, the exception is swallowed
    ''' and the default Color value is returned.
    ''' </summary>
    Public Function Skin_Cor(ByVal varPosicao As Integer, ByVal varLinha As Integer) As Color
        If varLinha = 1 Then varLinha = 1
        If varLinha = 2 Then varLinha = 79
        If varLinha = 3 Then varLinha = 85
        If varLinha = 4 Then varLinha = 90
        If varLinha = 5 Then varLinha = 110
        Try
            ' Position 0 reads column 5 and position 10 reads column 415.
            Dim varProximo As Long = (41 * varPosicao) + 5
            Dim bmpN As New Bitmap(Image.FromFile(Path_Local(App_Path() + "\Skin\001.bmp")))

            Dim varLimite As Long = bmpN.Width
            If varProximo > varLimite Then varProximo = 0

            Dim R As Integer = bmpN.GetPixel(varProximo, varLinha).R
            Dim G As Integer = bmpN.GetPixel(varProximo, varLinha).G
            Dim B As Integer = bmpN.GetPixel(varProximo, varLinha).B
            Skin_Cor = Color.FromArgb(R, G, B)

        Catch ex As Exception

        End Try

    End Function

    Public Function Tela_to_Picture() As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Sets the text of the control named varNomeTXT on the open form named varTela. Control names
    ''' are compared with both sides lowercased; form names are compared without lowercasing. Forms
    ''' are searched from the most recently opened down to index 1, so the first form in OpenForms
    ''' is never searched, and only the first form whose name matches is used.
    ''' </summary>
    Public Sub Set_Form_TXT(ByVal varTela As String, ByVal varNomeTXT As String, ByVal varValor As String)

        varNomeTXT = LCase(varNomeTXT)

        For varContT As Integer = Application.OpenForms.Count - 1 To 1 Step -1
            Dim varTela1 As Form = Application.OpenForms(varContT)
            If varTela = varTela1.Name Then
                For varCont As Integer = 0 To varTela1.Controls.Count - 1
                    ' A match among the form's direct children ends the search. Tab controls are
                    ' searched through Set_Form_TXT_Tab, but a match there does not stop this
                    ' loop. Controls inside top-level panels or group boxes are not reached.
                    If LCase(varTela1.Controls(varCont).Name) = varNomeTXT Then
                        varTela1.Controls(varCont).Text = varValor
                        Exit For
                    End If
                    If TypeOf (varTela1.Controls(varCont)) Is TabControl Then
                        Dim varTab As TabControl = varTela1.Controls(varCont)
                        Set_Form_TXT_Tab(varTab, varNomeTXT, varValor)
                    End If


                Next varCont
                Exit For
            End If
        Next varContT

    End Sub

    ''' <summary>
    ''' Looks through the controls on each tab page and into group boxes on those pages, and sets
    ''' the Text of the first match it finds. varNomeTXT arrives already lowercased. A match inside
    ''' a group returns only from Set_Form_TXT_G, so the page scan goes on.
    ''' </summary>
    Private Sub Set_Form_TXT_Tab(ByRef varTab As TabControl, ByVal varNomeTXT As String, ByVal varValor As String)
        Dim varControlCollection As TabControl.ControlCollection
        varControlCollection = varTab.Controls
        For Each Ct As Windows.Forms.Control In varControlCollection

            For Each Ca As Object In Ct.Controls
                ' Ca is late bound, so name and text resolve at run time on any kind of control.
                Dim teste = LCase(Ca.name)
                If teste = varNomeTXT Then
                    Ca.text = varValor
                    Exit Sub
                End If
                If TypeOf (Ca) Is GroupBox Then
                    Dim varGrp As GroupBox = Ca
                    Set_Form_TXT_G(varGrp, varNomeTXT, varValor)
                    Ca = varGrp
                End If

            Next

        Next
    End Sub


    ''' <summary>
    ''' Checks only the group's direct children, comparing lowercased names.
    ''' </summary>
    Private Sub Set_Form_TXT_G(ByRef varGrp As GroupBox, ByVal varNomeTXT As String, ByVal varValor As String)
        Dim varControlCollection As Control.ControlCollection
        varControlCollection = varGrp.Controls
        For Each Ct As Windows.Forms.Control In varControlCollection

            If LCase(Ct.Name) = varNomeTXT Then
                Ct.Text = varValor
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Paint-handler helper. It draws a one-pixel frame in varCor just inside sender's bounds, then
    ''' overlays rounded rectangles of radius 1 up to varSize with the same pen. The rectangle is
    ''' Width-1 by Height-1 because DrawRectangle covers one extra pixel on each axis.
    ''' </summary>
    Public Sub GBordaArredondada(ByRef sender As Object, ByRef e As PaintEventArgs, varCor As Color, Optional ByVal varSize As Integer = 4)

        Dim borderColor As Pen
        Dim scheme As Rectangle
        Dim varAcc As Integer
        borderColor = New Pen(varCor, 1)
        scheme = New Rectangle(0, 0, sender.Width - 1, sender.Height - 1)
        e.Graphics.DrawRectangle(borderColor, scheme)
        For varAcc = 1 To varSize
            DrawRoundRectanglePN(e.Graphics, borderColor, scheme, varAcc)
        Next

    End Sub

    ''' <summary>
    ''' Draws varBorderSize nested frames in varCorBorda, each inset by one pixel; a 100 by 40
    ''' control with size 3 gets (0,0,99,39), (1,1,97,37) and (2,2,95,35). With a nonzero radius it
    ''' then repaints the outermost frame and arcs of radius 1 to varRadius in varCorFundo, so the
    ''' outer ring and the corner pixels take the background colour.
    ''' </summary>
    Public Sub GBordaArredondada(ByRef sender As Object, ByRef e As PaintEventArgs, varCorFundo As Color, ByVal varCorBorda As Color, ByVal varBorderSize As Integer, Optional ByVal varRadius As Integer = 4)

        Dim borderColor As Pen
        Dim scheme As Rectangle
        Dim varAcc As Integer
        borderColor = New Pen(varCorBorda, 1)
        scheme = New Rectangle(0, 0, sender.Width - 1, sender.Height - 1)
        For varAcc = 0 To varBorderSize - 1
            scheme = New Rectangle(varAcc, varAcc, sender.Width - 1 - varAcc * 2, sender.Height - 1 - varAcc * 2)
            e.Graphics.DrawRectangle(borderColor, scheme)
        Next

        If varBorderSize = 0 And varRadius = 0 Then
            borderColor = New Pen(varCorBorda, 1)
            scheme = New Rectangle(0, 0, sender.Width - 1, sender.Height - 1)
        End If

        ' A zero radius leaves only the nested border frames.
        If varRadius = 0 Then Exit Sub

        borderColor = New Pen(varCorFundo, 1)
        scheme = New Rectangle(0, 0, sender.Width - 1, sender.Height - 1)
        e.Graphics.DrawRectangle(borderColor, scheme)

        For varAcc = 1 To varRadius
            DrawRoundRectanglePN(e.Graphics, borderColor, scheme, varAcc)
        Next

    End Sub

    ''' <summary>
    ''' Each arc's bounding square is radius * 2, which gives the curve the requested radius. For
    ''' area (0, 0, 99, 39) and radius 4, the top-left arc sits in (0, 0, 8, 8) and the top-right
    ''' arc in (91, 0, 8, 8). SmoothingMode is left at AntiAlias after the call.
    ''' </summary>
    Public Sub DrawRoundRectanglePN(ByVal g As Graphics, ByVal pen As Pen, ByVal area As Rectangle, ByVal radius As Integer)

        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        'Excludes the four squares at the corners of the area masking its round borders not to be drawn
        g.SetClip(New Rectangle(area.Location, New Size(radius, radius)), Drawing2D.CombineMode.Exclude)  'Top-Left corner
        g.SetClip(New Rectangle(New Point(area.Right - radius, area.Top), New Size(radius * 2, radius)), Drawing2D.CombineMode.Exclude)  'Top-Right corner
        g.SetClip(New Rectangle(New Point(area.Left, area.Bottom - radius), New Size(radius, radius * 2)), Drawing2D.CombineMode.Exclude) 'Bottom-Left corner
        g.SetClip(New Rectangle(New Point(area.Right - radius, area.Bottom - radius), New Size(radius * 2, radius * 2)), Drawing2D.CombineMode.Exclude)   'Bottom-Right corner
        g.DrawRectangle(pen, area)  'Draws the rectangle (masking its round borders)
        g.ResetClip()   'Resets the rectangular clipping region to the entire visible drawing region

        'Draws four arcs (the round borders of the rectangle)
        g.DrawArc(pen, area.Left, area.Top, radius * 2, radius * 2, 180, 90)    'Top-Left corner
        g.DrawArc(pen, area.Right - radius * 2, area.Top, radius * 2, radius * 2, 270, 90)  'Top-Right corner
        g.DrawArc(pen, area.Left, area.Bottom - radius * 2, radius * 2, radius * 2, 90, 90) 'Bottom-Left corner
        g.DrawArc(pen, area.Right - radius * 2, area.Bottom - radius * 2, radius * 2, radius * 2, 0, 90)    'Bottom-Right corner
    End Sub
    ''' <summary>
    ''' Fills a rounded rectangle. The four arcs are added clockwise from the top-left, the path
    ''' joins consecutive arcs with straight lines, and FillPath closes the figure. For area (0, 0,
    ''' 100, 40) and radius 5, the arc boxes are 10 by 10 at (0, 0), (90, 0), (90, 30) and (0, 30).
    ''' </summary>
    Public Sub DrawFillRectanglePN(ByVal g As Graphics, ByVal brush As Brush, ByVal area As Rectangle, ByVal radius As Integer)
        Dim path As New Drawing2D.GraphicsPath()
        path.AddArc(area.Left, area.Top, radius * 2, radius * 2, 180, 90)
        path.AddArc(area.Right - radius * 2, area.Top, radius * 2, radius * 2, 270, 90)
        path.AddArc(area.Right - radius * 2, area.Bottom - radius * 2, radius * 2, radius * 2, 0, 90)
        path.AddArc(area.Left, area.Bottom - radius * 2, radius * 2, radius * 2, 90, 90)
        g.FillPath(brush, path)
    End Sub


    ''' <summary>
    ''' Efeitos de entrada e saída das telas. OpacyON esmaece a tela para dentro, Down a desce até o
    ''' lugar e Left a traz pela esquerda; OpacyOff, Up e Rigth a tiram de vista e a fecham; Minimize a
    ''' minimiza. Com varTipo "MR" (menu rápido) o Up não fecha: a tela sobe até ficar só uma faixa à
    ''' vista no topo, e o Down a traz de volta. Os demais tipos ("D", "M", "C") fecham a tela.
    ''' </summary>
    Public Sub Efect_Form(ByVal varForm As Form, ByVal varEfeito As String, ByVal varTipo As String)
        ' Ten steps with a 15 ms sleep each run the animation synchronously on the calling thread,
        ' roughly 150 ms plus redraw time.
        Const vPassos As Integer = 10
        ' The starting position anchors every step and is restored if the form stays open after
        ' Close.
        Dim vTop As Integer = varForm.Top
        Dim vLeft As Integer = varForm.Left

        Select Case varEfeito
            Case "Minimize"
                varForm.WindowState = FormWindowState.Minimized
                Exit Sub
            Case "Down"
                ' A quick-menu Down always lands at Top 10, whatever the form's current position.
                If varTipo = "MR" Then vTop = 10
        End Select

        For I As Integer = 1 To vPassos
            Select Case varEfeito
                Case "OpacyON"
                    varForm.Opacity = I / vPassos
                Case "OpacyOff"
                    varForm.Opacity = 1 - I / vPassos
                Case "Down"
                    ' Down starts 36 pixels above the target at step 1, since (10 - 1) × 4 = 36,
                    ' and moves down 4 pixels per step to reach vTop at step 10.
                    varForm.Top = vTop - (vPassos - I) * 4
                Case "Up"
                    If varTipo = "MR" Then
                        ' Moves linearly to Top = 6 - Height, leaving a 6-pixel strip visible.
                        ' With Height 300 and vTop 10, step 5 sets 10 + (-304 × 5 / 10) = -142,
                        ' and step 10 sets -294.
                        varForm.Top = vTop + CInt((6 - varForm.Height - vTop) * I / vPassos)
                    Else
                        ' Other types rise 4 pixels per step, 40 in all, while fading out.
                        varForm.Top = vTop - I * 4
                        varForm.Opacity = 1 - I / vPassos
                    End If
                Case "Left"
                    ' Left enters from 72 pixels to the left of its position and moves 8 pixels
                    ' per step.
                    varForm.Left = vLeft - (vPassos - I) * 8
                Case "Rigth"
                    varForm.Left = vLeft + I * 8
                    varForm.Opacity = 1 - I / vPassos
                Case Else
                    ' An unknown effect name stops the loop at once, and the closing block below
                    ' ignores it, so the form is left unchanged.
                    Exit For
            End Select
            ' Update forces a synchronous repaint between sleeps; otherwise the form would only
            ' redraw after the loop returns to the message loop.
            If varForm.Visible Then varForm.Update()
            Threading.Thread.Sleep(15)
        Next

        Select Case varEfeito
            Case "OpacyOff", "Up", "Rigth"
                ' A quick-menu Up keeps the form open in its tucked-away position.
                If varEfeito = "Up" And varTipo = "MR" Then Exit Sub
                varForm.Close()
                ' Tela que segue aberta (ex.: cancelou o fechamento) volta opaca e no lugar
                If varForm.IsDisposed Then Exit Sub
                varForm.Opacity = 1
                varForm.Top = vTop
                varForm.Left = vLeft
        End Select
    End Sub

    ''' <summary>
    ''' Multipliers from screen size to the 1024 by 576 base. Zero in mHeight is the
    ''' not-yet-computed state that the resize routines check.
    ''' </summary>
    Public Class CRatio
        Public mHeight As Double = 0
        Public mWidth As Double = 0
    End Class

    ' Abre um documento (ou endereço) no programa do sistema para o tipo, como o Process.Start dele faz no Windows.
    ' O Mono do Debian não entrega um documento ao xdg-open (o Process.Start falha), então aqui o xdg-open é chamado.
    Public Function Abre_Documento(ByVal varArquivo As String) As Process
        ' On Windows the directory separator is a backslash, and Process.Start opens the document
        ' directly.
        If IO.Path.DirectorySeparatorChar = "\"c Then Return Process.Start(varArquivo)
        ' The path is wrapped in double quotes so that a name with spaces reaches xdg-open as one
        ' argument.
        Return Process.Start("xdg-open", """" & Path_Local(varArquivo) & """")
    End Function

End Module
