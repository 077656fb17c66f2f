''' <summary>
''' Finds a control on a Windows Forms form by its name, ignoring case, by walking the control tree
''' depth first. Procura_Control starts at the form's top-level controls and hands each tab control,
''' group box, panel or split container to a matching helper. The helpers call one another
''' recursively, so controls inside nested containers are reached. Procure_DataGridView does the
''' same walk with its own set of helpers but accepts only a DataGridView. Both return the first
''' match in Controls order, or Nothing when none matches, and keep no state between calls.
''' </summary>
Module Veltatia_Form
    ''' <summary>
    ''' Returns the first control whose Name equals varControlName once both are lower-cased, so
    ''' "TxtNome" matches "txtnome". Only a Label, TextBox, ComboBox, MaskedTextBox, DateTimePicker,
    ''' DataGridView or Panel, or a class derived from one of them, can be returned. A Button or
    ''' CheckBox with that name is passed over. If two candidates share the name, the one reached
    ''' first in the depth-first walk wins.
    ''' </summary>
    Public Function Procura_Control(ByRef varForm As System.Windows.Forms.Form, ByVal varControlName As String) As System.Windows.Forms.Control
        For i As Integer = 0 To varForm.Controls.Count - 1
            If TypeOf varForm.Controls.Item(i) Is Label Or
                    TypeOf varForm.Controls.Item(i) Is TextBox Or
                    TypeOf varForm.Controls.Item(i) Is ComboBox Or
                    TypeOf varForm.Controls.Item(i) Is MaskedTextBox Or
                    TypeOf varForm.Controls.Item(i) Is DateTimePicker Or
                    TypeOf varForm.Controls.Item(i) Is DataGridView Or
                    TypeOf varForm.Controls.Item(i) Is Panel Then
                ' A Panel is compared by name before its children are searched below, so a Panel
                ' whose own name matches is returned instead of anything inside it.
                If LCase(varForm.Controls.Item(i).Name) = varControlName.ToLower Then
                    Return varForm.Controls.Item(i)
                End If
            End If

            ' Each container check is a separate If, so one control can go through several checks.
            ' The argument is converted to the helper's parameter type, and the TypeOf test before
            ' it makes that conversion succeed.
            If TypeOf varForm.Controls.Item(i) Is TabControl Then
                Dim RetTab As Control = Procura_Control_Tab(varForm.Controls.Item(i), varControlName)
                If Not IsNothing(RetTab) Then Return RetTab
            End If

            If TypeOf varForm.Controls.Item(i) Is GroupBox Then
                Dim RetGrp As Control = Procura_Control_Grp(varForm.Controls.Item(i), varControlName)
                If Not IsNothing(RetGrp) Then Return RetGrp
            End If

            ' Panel subclasses such as FlowLayoutPanel and TableLayoutPanel also enter this branch
            ' and have their children searched.
            If TypeOf varForm.Controls.Item(i) Is Panel Then
                Dim RetPnl As Control = Procura_Control_Pnl(varForm.Controls.Item(i), varControlName)
                If Not IsNothing(RetPnl) Then Return RetPnl
            End If

            ' SplitContainer does not derive from Panel, so it needs its own branch. Its two
            ' SplitterPanel children are opened by Procura_Control_Splt.
            If TypeOf varForm.Controls.Item(i) Is SplitContainer Then
                Dim RetPnl As Control = Procura_Control_Splt(varForm.Controls.Item(i), varControlName)
                If Not IsNothing(RetPnl) Then Return RetPnl
            End If
        Next
        ' Reached when no top-level control and no nested container gives a match, including on a
        ' form with no controls, so callers must test the result for Nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' The Controls of a TabControl are its TabPages. TabPage derives from Panel, but Panel is not
    ''' among the name-matched types here, so a page's own name never matches. Each page instead
    ''' falls into the Panel branch, and its contents are searched by Procura_Control_Pnl.
    ''' </summary>
    Private Function Procura_Control_Tab(ByRef varTab As TabControl, ByVal varControlName As String) As Control
        Dim TabControls As System.Windows.Forms.TabControl.ControlCollection = varTab.Controls
        ' Example: a TextBox txtNome in GroupBox grpCliente on a tab page is found by the path
        ' Procura_Control, then Procura_Control_Tab, then Procura_Control_Pnl for the page, then
        ' Procura_Control_Grp, where the names match.
        For Each Ctl As Control In TabControls
            If TypeOf Ctl Is Label Or
                    TypeOf Ctl Is TextBox Or
                    TypeOf Ctl Is ComboBox Or
                    TypeOf Ctl Is MaskedTextBox Or
                    TypeOf Ctl Is DateTimePicker Or
                    TypeOf Ctl Is DataGridView Then
                If LCase(Ctl.Name) = varControlName.ToLower Then
                    Return Ctl
                End If
            End If

            ' A TabControl found at this level recurses into this same method.
            If TypeOf Ctl Is TabControl Then
                Dim TabSub As Control = Procura_Control_Tab(Ctl, varControlName)
                If Not IsNothing(TabSub) Then Return TabSub
            End If

            If TypeOf Ctl Is GroupBox Then
                Dim GrpSub As Control = Procura_Control_Grp(Ctl, varControlName)
                If Not IsNothing(GrpSub) Then Return GrpSub
            End If

            If TypeOf Ctl Is Panel Then
                Dim PnlSub As Control = Procura_Control_Pnl(Ctl, varControlName)
                If Not IsNothing(PnlSub) Then Return PnlSub
            End If

            If TypeOf Ctl Is SplitContainer Then
                Dim PnlSub As Control = Procura_Control_Splt(Ctl, varControlName)
                If Not IsNothing(PnlSub) Then Return PnlSub
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs the same search as Procura_Control_Tab, but over a GroupBox's children, and here a
    ''' Panel can itself match by name. The parameter varTab holds the group box.
    ''' </summary>
    Private Function Procura_Control_Grp(ByRef varTab As GroupBox, ByVal varControlName As String) As Control
        Dim GrpControls As Control.ControlCollection = varTab.Controls
        For Each Ctl As Control In GrpControls
            If TypeOf Ctl Is Label Or
                    TypeOf Ctl Is TextBox Or
                    TypeOf Ctl Is ComboBox Or
                    TypeOf Ctl Is MaskedTextBox Or
                    TypeOf Ctl Is DateTimePicker Or
                    TypeOf Ctl Is DataGridView Or
                    TypeOf Ctl Is Panel Then
                If LCase(Ctl.Name) = varControlName.ToLower Then
                    Return Ctl
                End If
            End If

            If TypeOf Ctl Is TabControl Then
                Dim TabSub As Control = Procura_Control_Tab(Ctl, varControlName)
                If Not IsNothing(TabSub) Then Return TabSub
            End If

            If TypeOf Ctl Is GroupBox Then
                Dim GrpSub As Control = Procura_Control_Grp(Ctl, varControlName)
                If Not IsNothing(GrpSub) Then Return GrpSub
            End If

            If TypeOf Ctl Is Panel Then
                Dim PnlSub As Control = Procura_Control_Pnl(Ctl, varControlName)
                If Not IsNothing(PnlSub) Then Return PnlSub
            End If

            If TypeOf Ctl Is SplitContainer Then
                Dim PnlSub As Control = Procura_Control_Splt(Ctl, varControlName)
                If Not IsNothing(PnlSub) Then Return PnlSub
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Searches a Panel's children. This method is also reached for TabPages and SplitterPanels,
    ''' because both derive from Panel. Nested panels recurse back into this method.
    ''' </summary>
    Private Function Procura_Control_Pnl(ByRef varTab As Panel, ByVal varControlName As String) As Control
        Dim GrpControls As Control.ControlCollection = varTab.Controls
        For Each Ctl As Control In GrpControls
            If TypeOf Ctl Is Label Or
                    TypeOf Ctl Is TextBox Or
                    TypeOf Ctl Is ComboBox Or
                    TypeOf Ctl Is MaskedTextBox Or
                    TypeOf Ctl Is DateTimePicker Or
                    TypeOf Ctl Is DataGridView Or
                    TypeOf Ctl Is Panel Then
                If LCase(Ctl.Name) = varControlName.ToLower Then
                    Return Ctl
                End If
            End If

            If TypeOf Ctl Is TabControl Then
                Dim TabSub As Control = Procura_Control_Tab(Ctl, varControlName)
                If Not IsNothing(TabSub) Then Return TabSub
            End If

            If TypeOf Ctl Is GroupBox Then
                Dim GrpSub As Control = Procura_Control_Grp(Ctl, varControlName)
                If Not IsNothing(GrpSub) Then Return GrpSub
            End If

            If TypeOf Ctl Is Panel Then
                Dim PnlSub As Control = Procura_Control_Pnl(Ctl, varControlName)
                If Not IsNothing(PnlSub) Then Return PnlSub
            End If

            If TypeOf Ctl Is SplitContainer Then
                Dim PnlSub As Control = Procura_Control_Splt(Ctl, varControlName)
                If Not IsNothing(PnlSub) Then Return PnlSub
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A SplitContainer's Controls are its two SplitterPanels. Because each is a Panel, it is first
    ''' compared by name, so Panel1 or Panel2 is returned if its Name matches. Otherwise its
    ''' contents are searched through Procura_Control_Pnl.
    ''' </summary>
    Private Function Procura_Control_Splt(ByRef varTab As SplitContainer, ByVal varControlName As String) As Control
        Dim GrpControls As Control.ControlCollection = varTab.Controls
        For Each Ctl As Control In GrpControls
            If TypeOf Ctl Is Label Or
                    TypeOf Ctl Is TextBox Or
                    TypeOf Ctl Is ComboBox Or
                    TypeOf Ctl Is MaskedTextBox Or
                    TypeOf Ctl Is DateTimePicker Or
                    TypeOf Ctl Is DataGridView Or
                    TypeOf Ctl Is Panel Then
                If LCase(Ctl.Name) = varControlName.ToLower Then
                    Return Ctl
                End If
            End If

            If TypeOf Ctl Is TabControl Then
                Dim TabSub As Control = Procura_Control_Tab(Ctl, varControlName)
                If Not IsNothing(TabSub) Then Return TabSub
            End If

            If TypeOf Ctl Is GroupBox Then
                Dim GrpSub As Control = Procura_Control_Grp(Ctl, varControlName)
                If Not IsNothing(GrpSub) Then Return GrpSub
            End If

            If TypeOf Ctl Is Panel Then
                Dim PnlSub As Control = Procura_Control_Pnl(Ctl, varControlName)
                If Not IsNothing(PnlSub) Then Return PnlSub
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Uses the same depth-first, case-insensitive walk as Procura_Control, but only a DataGridView
    ''' can be returned. A Label that shares the grid's name is skipped and the search goes on.
    ''' </summary>
    Public Function Procure_DataGridView(ByRef varForm As System.Windows.Forms.Form, ByVal varGradeName As String) As System.Windows.Forms.DataGridView
        For i As Integer = 0 To varForm.Controls.Count - 1
            If TypeOf varForm.Controls.Item(i) Is DataGridView Then
                If LCase(varForm.Controls.Item(i).Name) = varGradeName.ToLower Then
                    Return varForm.Controls.Item(i)
                End If
            End If

            If TypeOf varForm.Controls.Item(i) Is TabControl Then
                Dim RetTab As DataGridView = Procure_DtGrd_Tab(varForm.Controls.Item(i), varGradeName)
                If Not IsNothing(RetTab) Then Return RetTab
            End If

            If TypeOf varForm.Controls.Item(i) Is GroupBox Then
                Dim RetGrp As DataGridView = Procure_DtGrd_Grp(varForm.Controls.Item(i), varGradeName)
                If Not IsNothing(RetGrp) Then Return RetGrp
            End If

            ' A Panel is only a container in this search; its own name is never compared because
            ' it cannot be a DataGridView.
            If TypeOf varForm.Controls.Item(i) Is Panel Then
                Dim RetPnl As DataGridView = Procure_DtGrd_Pnl(varForm.Controls.Item(i), varGradeName)
                If Not IsNothing(RetPnl) Then Return RetPnl
            End If

            ' A SplitContainer is not a Panel, so its SplitterPanels are taken one by one from its
            ' Controls and each is searched with Procure_DtGrd_Pnl. A match in the first panel
            ' returns before the second is searched.
            If TypeOf varForm.Controls.Item(i) Is SplitContainer Then
                For Each SpltPnl As Control In varForm.Controls.Item(i).Controls
                    Dim RetSplt As DataGridView = Procure_DtGrd_Pnl(SpltPnl, varGradeName)
                    If Not IsNothing(RetSplt) Then Return RetSplt
                Next
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' TabPages are Panels, so each page of the tab control reaches Procure_DtGrd_Pnl through the
    ''' Panel branch below.
    ''' </summary>
    Private Function Procure_DtGrd_Tab(ByRef varTab As TabControl, ByVal varGradeName As String) As DataGridView
        Dim TabControls As System.Windows.Forms.TabControl.ControlCollection = varTab.Controls
        For Each Ctl As Control In TabControls
            If TypeOf Ctl Is DataGridView Then
                If LCase(Ctl.Name) = varGradeName.ToLower Then
                    Return Ctl
                End If
            End If

            If TypeOf Ctl Is TabControl Then
                Dim TabSub As DataGridView = Procure_DtGrd_Tab(Ctl, varGradeName)
                If Not IsNothing(TabSub) Then Return TabSub
            End If

            If TypeOf Ctl Is GroupBox Then
                Dim GrpSub As DataGridView = Procure_DtGrd_Grp(Ctl, varGradeName)
                If Not IsNothing(GrpSub) Then Return GrpSub
            End If

            If TypeOf Ctl Is Panel Then
                Dim PnlSub As DataGridView = Procure_DtGrd_Pnl(Ctl, varGradeName)
                If Not IsNothing(PnlSub) Then Return PnlSub
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Searches a GroupBox's children for a grid with the given name. Nested group boxes recurse
    ''' into this method, and tab controls and panels go to their own helpers.
    ''' </summary>
    Private Function Procure_DtGrd_Grp(ByRef varTab As GroupBox, ByVal varGradeName As String) As DataGridView
        Dim GrpControls As Control.ControlCollection = varTab.Controls
        For Each Ctl As Control In GrpControls
            If TypeOf Ctl Is DataGridView Then
                If LCase(Ctl.Name) = varGradeName.ToLower Then
                    Return Ctl
                End If
            End If

            If TypeOf Ctl Is TabControl Then
                Dim TabSub As DataGridView = Procure_DtGrd_Tab(Ctl, varGradeName)
                If Not IsNothing(TabSub) Then Return TabSub
            End If

            If TypeOf Ctl Is GroupBox Then
                Dim GrpSub As DataGridView = Procure_DtGrd_Grp(Ctl, varGradeName)
                If Not IsNothing(GrpSub) Then Return GrpSub
            End If

            If TypeOf Ctl Is Panel Then
                Dim PnlSub As DataGridView = Procure_DtGrd_Pnl(Ctl, varGradeName)
                If Not IsNothing(PnlSub) Then Return PnlSub
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Searches a Panel's children. Through inheritance, this also covers the TabPages and
    ''' SplitterPanels passed in by the other methods.
    ''' </summary>
    Private Function Procure_DtGrd_Pnl(ByRef varTab As Panel, ByVal varGradeName As String) As DataGridView
        Dim GrpControls As Control.ControlCollection = varTab.Controls
        For Each Ctl As Control In GrpControls
            If TypeOf Ctl Is DataGridView Then
                If LCase(Ctl.Name) = varGradeName.ToLower Then
                    Return Ctl
                End If
            End If

            If TypeOf Ctl Is TabControl Then
                Dim TabSub As DataGridView = Procure_DtGrd_Tab(Ctl, varGradeName)
                If Not IsNothing(TabSub) Then Return TabSub
            End If

            If TypeOf Ctl Is GroupBox Then
                Dim GrpSub As DataGridView = Procure_DtGrd_Grp(Ctl, varGradeName)
                If Not IsNothing(GrpSub) Then Return GrpSub
            End If

            If TypeOf Ctl Is Panel Then
                Dim PnlSub As DataGridView = Procure_DtGrd_Pnl(Ctl, varGradeName)
                If Not IsNothing(PnlSub) Then Return PnlSub
            End If
        Next
        ' Nothing tells the caller that this panel and every container below it held no grid of
        ' that name, so the caller's loop moves on to its next control.
        Return Nothing
    End Function

End Module
