<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPolygon
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPolygon))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl
        Me.edtDepth = New DevExpress.XtraEditors.TextEdit
        Me.edtFeatureType = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.LargePolyType = New DevExpress.Utils.ImageCollection(Me.components)
        Me.edtDistance = New DevExpress.XtraEditors.TextEdit
        Me.edtNumSides = New DevExpress.XtraEditors.TextEdit
        Me.edtBaseAngle = New DevExpress.XtraEditors.TextEdit
        Me.edtDriveDiam = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.LargeIDOD = New DevExpress.Utils.ImageCollection(Me.components)
        Me.edtZeroOffset = New DevExpress.XtraEditors.TextEdit
        Me.edtSpinTurret = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.LargeSpindleTurret = New DevExpress.Utils.ImageCollection(Me.components)
        Me.edtDiam = New DevExpress.XtraEditors.TextEdit
        Me.btnAccept = New DevExpress.XtraEditors.SimpleButton
        Me.ButtonImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciDistance = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciDepth = New DevExpress.XtraLayout.LayoutControlItem
        Me.SmallIDOD = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SmallSpindleTurret = New DevExpress.Utils.ImageCollection(Me.components)
        Me.DxErrorProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.edtDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtFeatureType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargePolyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtDistance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtNumSides.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtBaseAngle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtDriveDiam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeIDOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtZeroOffset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtSpinTurret.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeSpindleTurret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtDiam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDepth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmallIDOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmallSpindleTurret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.edtDepth)
        Me.LayoutControl1.Controls.Add(Me.edtFeatureType)
        Me.LayoutControl1.Controls.Add(Me.edtDistance)
        Me.LayoutControl1.Controls.Add(Me.edtNumSides)
        Me.LayoutControl1.Controls.Add(Me.edtBaseAngle)
        Me.LayoutControl1.Controls.Add(Me.edtDriveDiam)
        Me.LayoutControl1.Controls.Add(Me.edtZeroOffset)
        Me.LayoutControl1.Controls.Add(Me.edtSpinTurret)
        Me.LayoutControl1.Controls.Add(Me.edtDiam)
        Me.LayoutControl1.Controls.Add(Me.btnAccept)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(259, 439)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'edtDepth
        '
        Me.edtDepth.Location = New System.Drawing.Point(131, 235)
        Me.edtDepth.Name = "edtDepth"
        Me.edtDepth.Size = New System.Drawing.Size(111, 20)
        Me.edtDepth.StyleController = Me.LayoutControl1
        Me.edtDepth.TabIndex = 9
        '
        'edtFeatureType
        '
        Me.edtFeatureType.EditValue = "2"
        Me.edtFeatureType.Location = New System.Drawing.Point(131, 197)
        Me.edtFeatureType.Name = "edtFeatureType"
        Me.edtFeatureType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtFeatureType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Contour", "0", 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Oscillate", "1", 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Standard", "2", 2)})
        Me.edtFeatureType.Properties.LargeImages = Me.LargePolyType
        Me.edtFeatureType.Size = New System.Drawing.Size(111, 34)
        Me.edtFeatureType.StyleController = Me.LayoutControl1
        Me.edtFeatureType.TabIndex = 8
        '
        'LargePolyType
        '
        Me.LargePolyType.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargePolyType.ImageStream = CType(resources.GetObject("LargePolyType.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.LargePolyType.Images.SetKeyName(0, "PolygonType_Contour_LG.png")
        Me.LargePolyType.Images.SetKeyName(1, "PolygonType_Oscillate_LG.png")
        Me.LargePolyType.Images.SetKeyName(2, "PolygonType_Standard_LG.png")
        '
        'edtDistance
        '
        Me.edtDistance.Location = New System.Drawing.Point(131, 87)
        Me.edtDistance.Name = "edtDistance"
        Me.edtDistance.Size = New System.Drawing.Size(111, 20)
        Me.edtDistance.StyleController = Me.LayoutControl1
        ToolTipTitleItem1.Text = " "
        ToolTipItem1.LeftIndent = 6
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.edtDistance.SuperTip = SuperToolTip1
        Me.edtDistance.TabIndex = 4
        '
        'edtNumSides
        '
        Me.edtNumSides.Location = New System.Drawing.Point(131, 63)
        Me.edtNumSides.Name = "edtNumSides"
        Me.edtNumSides.Size = New System.Drawing.Size(111, 20)
        Me.edtNumSides.StyleController = Me.LayoutControl1
        Me.edtNumSides.TabIndex = 3
        '
        'edtBaseAngle
        '
        Me.edtBaseAngle.Location = New System.Drawing.Point(131, 173)
        Me.edtBaseAngle.Name = "edtBaseAngle"
        Me.edtBaseAngle.Size = New System.Drawing.Size(111, 20)
        Me.edtBaseAngle.StyleController = Me.LayoutControl1
        Me.edtBaseAngle.TabIndex = 7
        '
        'edtDriveDiam
        '
        Me.edtDriveDiam.EditValue = 0
        Me.edtDriveDiam.Location = New System.Drawing.Point(131, 111)
        Me.edtDriveDiam.Name = "edtDriveDiam"
        Me.edtDriveDiam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtDriveDiam.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Inside", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Outside", 1, 1)})
        Me.edtDriveDiam.Properties.LargeImages = Me.LargeIDOD
        Me.edtDriveDiam.Size = New System.Drawing.Size(111, 34)
        Me.edtDriveDiam.StyleController = Me.LayoutControl1
        Me.edtDriveDiam.TabIndex = 5
        '
        'LargeIDOD
        '
        Me.LargeIDOD.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargeIDOD.ImageStream = CType(resources.GetObject("LargeIDOD.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.LargeIDOD.Images.SetKeyName(0, "PolygonInsideLG.png")
        Me.LargeIDOD.Images.SetKeyName(1, "PolygonOutsideLG.png")
        '
        'edtZeroOffset
        '
        Me.edtZeroOffset.Location = New System.Drawing.Point(131, 291)
        Me.edtZeroOffset.Name = "edtZeroOffset"
        Me.edtZeroOffset.Size = New System.Drawing.Size(111, 20)
        Me.edtZeroOffset.StyleController = Me.LayoutControl1
        Me.edtZeroOffset.TabIndex = 10
        '
        'edtSpinTurret
        '
        Me.edtSpinTurret.EditValue = 1
        Me.edtSpinTurret.Location = New System.Drawing.Point(131, 315)
        Me.edtSpinTurret.Name = "edtSpinTurret"
        Me.edtSpinTurret.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtSpinTurret.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Right Upper", 1, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Right Lower", 4, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Left Upper", 2, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Left Lower", 3, 3)})
        Me.edtSpinTurret.Properties.LargeImages = Me.LargeSpindleTurret
        Me.edtSpinTurret.Size = New System.Drawing.Size(111, 34)
        Me.edtSpinTurret.StyleController = Me.LayoutControl1
        Me.edtSpinTurret.TabIndex = 11
        '
        'LargeSpindleTurret
        '
        Me.LargeSpindleTurret.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargeSpindleTurret.ImageStream = CType(resources.GetObject("LargeSpindleTurret.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.LargeSpindleTurret.Images.SetKeyName(0, "TurrSpinLocation_LG_RU.png")
        Me.LargeSpindleTurret.Images.SetKeyName(1, "TurrSpinLocation_LG_RL.png")
        Me.LargeSpindleTurret.Images.SetKeyName(2, "TurrSpinLocation_LG_LU.png")
        Me.LargeSpindleTurret.Images.SetKeyName(3, "TurrSpinLocation_LG_LL.png")
        '
        'edtDiam
        '
        Me.edtDiam.Location = New System.Drawing.Point(131, 149)
        Me.edtDiam.Name = "edtDiam"
        Me.edtDiam.Size = New System.Drawing.Size(111, 20)
        Me.edtDiam.StyleController = Me.LayoutControl1
        Me.edtDiam.TabIndex = 6
        '
        'btnAccept
        '
        Me.btnAccept.ImageIndex = 0
        Me.btnAccept.ImageList = Me.ButtonImages
        Me.btnAccept.Location = New System.Drawing.Point(2, 2)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(66, 22)
        Me.btnAccept.StyleController = Me.LayoutControl1
        ToolTipItem2.Text = "Press the 'Enter' key"
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnAccept.SuperTip = SuperToolTip2
        Me.btnAccept.TabIndex = 1
        Me.btnAccept.Text = "Apply"
        '
        'ButtonImages
        '
        Me.ButtonImages.ImageStream = CType(resources.GetObject("ButtonImages.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ButtonImages.Images.SetKeyName(0, "Check.png")
        Me.ButtonImages.Images.SetKeyName(1, "X.png")
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageIndex = 1
        Me.btnCancel.ImageList = Me.ButtonImages
        Me.btnCancel.Location = New System.Drawing.Point(72, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 22)
        Me.btnCancel.StyleController = Me.LayoutControl1
        ToolTipItem3.Text = "Press the 'Esc' key"
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btnCancel.SuperTip = SuperToolTip3
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Exit"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.TabbedControlGroup1})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(259, 439)
        Me.LayoutControlGroup1.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(140, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(119, 26)
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.btnAccept
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(70, 26)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(70, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(70, 26)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnCancel
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(70, 0)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(70, 26)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(70, 26)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(70, 26)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.CustomizationFormText = "TabbedControlGroup1"
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 26)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup2
        Me.TabbedControlGroup1.SelectedTabPageIndex = 0
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(259, 413)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2})
        Me.TabbedControlGroup1.Text = "TabbedControlGroup1"
        Me.TabbedControlGroup1.TextLocation = DevExpress.Utils.Locations.Left
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "General"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3, Me.LayoutControlGroup4})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(219, 395)
        Me.LayoutControlGroup2.Text = "General"
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "LayoutControlGroup3"
        Me.LayoutControlGroup3.ExpandButtonVisible = True
        Me.LayoutControlGroup3.ExpandOnDoubleClick = True
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem4})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 228)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(219, 167)
        Me.LayoutControlGroup3.Text = "Polygon Location"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.edtZeroOffset
        Me.LayoutControlItem5.CustomizationFormText = "Z Offset"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(207, 24)
        Me.LayoutControlItem5.Text = "Z Offset"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.edtSpinTurret
        Me.LayoutControlItem4.CustomizationFormText = "Spindle and Turret"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(207, 111)
        Me.LayoutControlItem4.Text = "Spindle and Turret"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Polygon Geometry"
        Me.LayoutControlGroup4.ExpandButtonVisible = True
        Me.LayoutControlGroup4.ExpandOnDoubleClick = True
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.lciDistance, Me.LayoutControlItem7, Me.LayoutControlItem10, Me.lciDepth})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(219, 228)
        Me.LayoutControlGroup4.Text = "Polygon Geometry"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.edtDiam
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 86)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(207, 24)
        Me.LayoutControlItem3.Text = "Diameter"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.edtBaseAngle
        Me.LayoutControlItem8.CustomizationFormText = "Base Angle"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 110)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(207, 24)
        Me.LayoutControlItem8.Text = "Base Angle"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.edtNumSides
        Me.LayoutControlItem9.CustomizationFormText = "Number of Sides"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(207, 24)
        Me.LayoutControlItem9.Text = "Number of Sides"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(88, 13)
        '
        'lciDistance
        '
        Me.lciDistance.Control = Me.edtDistance
        Me.lciDistance.CustomizationFormText = "Distance"
        Me.lciDistance.Location = New System.Drawing.Point(0, 24)
        Me.lciDistance.Name = "lciDistance"
        Me.lciDistance.Size = New System.Drawing.Size(207, 24)
        Me.lciDistance.Text = "Distance"
        Me.lciDistance.TextSize = New System.Drawing.Size(88, 13)
        Me.lciDistance.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.edtDriveDiam
        Me.LayoutControlItem7.CustomizationFormText = "Drive Diameter"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(207, 38)
        Me.LayoutControlItem7.Text = "Drive Diameter"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.edtFeatureType
        Me.LayoutControlItem10.CustomizationFormText = "Feature Type"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 134)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(207, 38)
        Me.LayoutControlItem10.Text = "Feature Type"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(88, 13)
        '
        'lciDepth
        '
        Me.lciDepth.Control = Me.edtDepth
        Me.lciDepth.CustomizationFormText = "Feature Depth"
        Me.lciDepth.Location = New System.Drawing.Point(0, 172)
        Me.lciDepth.Name = "lciDepth"
        Me.lciDepth.Size = New System.Drawing.Size(207, 24)
        Me.lciDepth.Text = "Feature Depth"
        Me.lciDepth.TextSize = New System.Drawing.Size(88, 13)
        '
        'SmallIDOD
        '
        Me.SmallIDOD.ImageStream = CType(resources.GetObject("SmallIDOD.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.SmallIDOD.Images.SetKeyName(0, "PolygonInsideSM.png")
        Me.SmallIDOD.Images.SetKeyName(1, "PolygonOutsideSM.png")
        '
        'SmallSpindleTurret
        '
        Me.SmallSpindleTurret.ImageStream = CType(resources.GetObject("SmallSpindleTurret.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.SmallSpindleTurret.Images.SetKeyName(0, "TurrSpinLocation_SM_RU.png")
        Me.SmallSpindleTurret.Images.SetKeyName(1, "TurrSpinLocation_SM_RL.png")
        Me.SmallSpindleTurret.Images.SetKeyName(2, "TurrSpinLocation_SM_LU.png")
        Me.SmallSpindleTurret.Images.SetKeyName(3, "TurrSpinLocation_SM_LL.png")
        '
        'DxErrorProvider1
        '
        Me.DxErrorProvider1.ContainerControl = Me.LayoutControl1
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.CustomizationFormText = "Spindle and Turret"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(215, 24)
        Me.LayoutControlItem6.Text = "Spindle and Turret"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(88, 13)
        Me.LayoutControlItem6.TextToControlDistance = 5
        '
        'frmPolygon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(259, 439)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmPolygon"
        Me.Text = "frmPolygon"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.edtDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtFeatureType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargePolyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtDistance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtNumSides.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtBaseAngle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtDriveDiam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeIDOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtZeroOffset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtSpinTurret.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeSpindleTurret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtDiam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDepth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmallIDOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmallSpindleTurret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ButtonImages As DevExpress.Utils.ImageCollection
    Friend WithEvents SmallSpindleTurret As DevExpress.Utils.ImageCollection
    Friend WithEvents LargeSpindleTurret As DevExpress.Utils.ImageCollection
    Friend WithEvents DxErrorProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents btnAccept As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents edtDiam As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtSpinTurret As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtZeroOffset As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LargeIDOD As DevExpress.Utils.ImageCollection
    Friend WithEvents edtDriveDiam As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SmallIDOD As DevExpress.Utils.ImageCollection
    Friend WithEvents edtNumSides As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtBaseAngle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtDistance As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciDistance As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtFeatureType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LargePolyType As DevExpress.Utils.ImageCollection
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtDepth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciDepth As DevExpress.XtraLayout.LayoutControlItem
End Class
