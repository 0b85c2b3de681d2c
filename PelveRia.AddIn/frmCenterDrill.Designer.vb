<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCenterDrill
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCenterDrill))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.edtBotAgle = New DevExpress.XtraEditors.TextEdit()
        Me.edtTipIncluded = New DevExpress.XtraEditors.CheckEdit()
        Me.edtZeroOffset = New DevExpress.XtraEditors.TextEdit()
        Me.edtPosition = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.LargeSpindleTurret = New DevExpress.Utils.ImageCollection(Me.components)
        Me.edtTopCBDim = New DevExpress.XtraEditors.TextEdit()
        Me.edtTopCBType = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.LargeCornerBreak = New DevExpress.Utils.ImageCollection(Me.components)
        Me.edtDepth = New DevExpress.XtraEditors.TextEdit()
        Me.edtDiameter = New DevExpress.XtraEditors.TextEdit()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.btnAccept = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTopCBDim = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DxErrorProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.edtBotAgle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtTipIncluded.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtZeroOffset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeSpindleTurret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtTopCBDim.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtTopCBType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeCornerBreak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtDiameter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTopCBDim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.edtBotAgle)
        Me.LayoutControl1.Controls.Add(Me.edtTipIncluded)
        Me.LayoutControl1.Controls.Add(Me.edtZeroOffset)
        Me.LayoutControl1.Controls.Add(Me.edtPosition)
        Me.LayoutControl1.Controls.Add(Me.edtTopCBDim)
        Me.LayoutControl1.Controls.Add(Me.edtTopCBType)
        Me.LayoutControl1.Controls.Add(Me.edtDepth)
        Me.LayoutControl1.Controls.Add(Me.edtDiameter)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.btnAccept)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(283, 447)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'edtBotAgle
        '
        Me.edtBotAgle.Location = New System.Drawing.Point(130, 111)
        Me.edtBotAgle.Name = "edtBotAgle"
        Me.edtBotAgle.Size = New System.Drawing.Size(136, 20)
        Me.edtBotAgle.StyleController = Me.LayoutControl1
        Me.edtBotAgle.TabIndex = 5
        '
        'edtTipIncluded
        '
        Me.edtTipIncluded.Location = New System.Drawing.Point(130, 135)
        Me.edtTipIncluded.Name = "edtTipIncluded"
        Me.edtTipIncluded.Properties.Caption = ""
        Me.edtTipIncluded.Size = New System.Drawing.Size(136, 19)
        Me.edtTipIncluded.StyleController = Me.LayoutControl1
        Me.edtTipIncluded.TabIndex = 6
        '
        'edtZeroOffset
        '
        Me.edtZeroOffset.Location = New System.Drawing.Point(130, 190)
        Me.edtZeroOffset.Name = "edtZeroOffset"
        Me.edtZeroOffset.Size = New System.Drawing.Size(136, 20)
        Me.edtZeroOffset.StyleController = Me.LayoutControl1
        Me.edtZeroOffset.TabIndex = 7
        '
        'edtPosition
        '
        Me.edtPosition.EditValue = 1
        Me.edtPosition.Location = New System.Drawing.Point(130, 214)
        Me.edtPosition.Name = "edtPosition"
        Me.edtPosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtPosition.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Right Upper", 1, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Right Lower", 4, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Left Upper", 2, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Left Lower", 3, 3)})
        Me.edtPosition.Properties.LargeImages = Me.LargeSpindleTurret
        Me.edtPosition.Size = New System.Drawing.Size(136, 34)
        Me.edtPosition.StyleController = Me.LayoutControl1
        Me.edtPosition.TabIndex = 8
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
        'edtTopCBDim
        '
        Me.edtTopCBDim.Location = New System.Drawing.Point(130, 322)
        Me.edtTopCBDim.Name = "edtTopCBDim"
        Me.edtTopCBDim.Size = New System.Drawing.Size(136, 20)
        Me.edtTopCBDim.StyleController = Me.LayoutControl1
        Me.edtTopCBDim.TabIndex = 10
        Me.edtTopCBDim.Visible = False
        '
        'edtTopCBType
        '
        Me.edtTopCBType.EditValue = 0
        Me.edtTopCBType.Location = New System.Drawing.Point(130, 284)
        Me.edtTopCBType.Name = "edtTopCBType"
        Me.edtTopCBType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtTopCBType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("None", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Chamfer", 1, 1)})
        Me.edtTopCBType.Properties.LargeImages = Me.LargeCornerBreak
        Me.edtTopCBType.Size = New System.Drawing.Size(136, 34)
        Me.edtTopCBType.StyleController = Me.LayoutControl1
        Me.edtTopCBType.TabIndex = 9
        '
        'LargeCornerBreak
        '
        Me.LargeCornerBreak.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargeCornerBreak.ImageStream = CType(resources.GetObject("LargeCornerBreak.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.LargeCornerBreak.Images.SetKeyName(0, "NoCBLG.png")
        Me.LargeCornerBreak.Images.SetKeyName(1, "ChamferLG.png")
        '
        'edtDepth
        '
        Me.edtDepth.Location = New System.Drawing.Point(130, 87)
        Me.edtDepth.Name = "edtDepth"
        Me.edtDepth.Size = New System.Drawing.Size(136, 20)
        Me.edtDepth.StyleController = Me.LayoutControl1
        Me.edtDepth.TabIndex = 4
        '
        'edtDiameter
        '
        Me.edtDiameter.Location = New System.Drawing.Point(130, 63)
        Me.edtDiameter.Name = "edtDiameter"
        Me.edtDiameter.Size = New System.Drawing.Size(136, 20)
        Me.edtDiameter.StyleController = Me.LayoutControl1
        Me.edtDiameter.TabIndex = 3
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
        ToolTipItem1.Text = "Press the 'Esc' key"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnCancel.SuperTip = SuperToolTip1
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Exit"
        '
        'ButtonImages
        '
        Me.ButtonImages.ImageStream = CType(resources.GetObject("ButtonImages.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ButtonImages.Images.SetKeyName(0, "Check.png")
        Me.ButtonImages.Images.SetKeyName(1, "X.png")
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
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.EmptySpaceItem1, Me.TabbedControlGroup1})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(283, 447)
        Me.LayoutControlGroup1.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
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
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(140, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(143, 26)
        Me.EmptySpaceItem1.Text = "EmptySpaceItem1"
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.CustomizationFormText = "TabbedControlGroup1"
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 26)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup2
        Me.TabbedControlGroup1.SelectedTabPageIndex = 0
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(283, 421)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2})
        Me.TabbedControlGroup1.Text = "TabbedControlGroup1"
        Me.TabbedControlGroup1.TextLocation = DevExpress.Utils.Locations.Top
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "General"
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3, Me.LayoutControlGroup4, Me.LayoutControlGroup5})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(244, 403)
        Me.LayoutControlGroup2.Text = "General"
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Centerline Drill Geometry"
        Me.LayoutControlGroup3.ExpandButtonVisible = True
        Me.LayoutControlGroup3.ExpandOnDoubleClick = True
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem9, Me.LayoutControlItem10})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(244, 127)
        Me.LayoutControlGroup3.Text = "Centerline Drill Geometry"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.edtDiameter
        Me.LayoutControlItem3.CustomizationFormText = "Diameter"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(232, 24)
        Me.LayoutControlItem3.Text = "Diameter"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.edtDepth
        Me.LayoutControlItem4.CustomizationFormText = "Depth"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(232, 24)
        Me.LayoutControlItem4.Text = "Depth"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.edtTipIncluded
        Me.LayoutControlItem9.CustomizationFormText = "Tip Included"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(232, 23)
        Me.LayoutControlItem9.Text = "Tip Included"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.edtBotAgle
        Me.LayoutControlItem10.CustomizationFormText = "Bottom Angle"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(232, 24)
        Me.LayoutControlItem10.Text = "Bottom Angle"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Corner Break"
        Me.LayoutControlGroup4.ExpandButtonVisible = True
        Me.LayoutControlGroup4.ExpandOnDoubleClick = True
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.lciTopCBDim})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 221)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(244, 182)
        Me.LayoutControlGroup4.Text = "Corner Break"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.edtTopCBType
        Me.LayoutControlItem5.CustomizationFormText = "Type"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(232, 38)
        Me.LayoutControlItem5.Text = "Type"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(88, 13)
        '
        'lciTopCBDim
        '
        Me.lciTopCBDim.Control = Me.edtTopCBDim
        Me.lciTopCBDim.CustomizationFormText = "Dimension"
        Me.lciTopCBDim.Location = New System.Drawing.Point(0, 38)
        Me.lciTopCBDim.Name = "lciTopCBDim"
        Me.lciTopCBDim.Size = New System.Drawing.Size(232, 112)
        Me.lciTopCBDim.Text = "Diameter"
        Me.lciTopCBDim.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.CustomizationFormText = "Centerline Drill Location"
        Me.LayoutControlGroup5.ExpandButtonVisible = True
        Me.LayoutControlGroup5.ExpandOnDoubleClick = True
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem8})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 127)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(244, 94)
        Me.LayoutControlGroup5.Text = "Centerline Drill Location"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.edtPosition
        Me.LayoutControlItem7.CustomizationFormText = "Spindle and Turret"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(232, 38)
        Me.LayoutControlItem7.Text = "Spindle and Turret"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.edtZeroOffset
        Me.LayoutControlItem8.CustomizationFormText = "Z Offset"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(232, 24)
        Me.LayoutControlItem8.Text = "Z Offset"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(88, 13)
        '
        'DxErrorProvider1
        '
        Me.DxErrorProvider1.ContainerControl = Me.LayoutControl1
        '
        'frmCenterDrill
        '
        Me.AcceptButton = Me.btnAccept
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(283, 447)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCenterDrill"
        Me.Text = "frmCenterDrill"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.edtBotAgle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtTipIncluded.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtZeroOffset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeSpindleTurret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtTopCBDim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtTopCBType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeCornerBreak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtDiameter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTopCBDim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ButtonImages As DevExpress.Utils.ImageCollection
    Friend WithEvents btnAccept As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents edtDepth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtDiameter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LargeCornerBreak As DevExpress.Utils.ImageCollection
    Friend WithEvents edtTopCBType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtTopCBDim As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciTopCBDim As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LargeSpindleTurret As DevExpress.Utils.ImageCollection
    Friend WithEvents edtPosition As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtZeroOffset As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtBotAgle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtTipIncluded As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DxErrorProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
End Class
