<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroove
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGroove))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl
        Me.edtWall2 = New DevExpress.XtraEditors.TextEdit
        Me.edtEnableWall2 = New DevExpress.XtraEditors.CheckEdit
        Me.edtWall1 = New DevExpress.XtraEditors.TextEdit
        Me.edtOuterDiam = New DevExpress.XtraEditors.TextEdit
        Me.edtInnerDiam = New DevExpress.XtraEditors.TextEdit
        Me.edtEnableTopDiam2 = New DevExpress.XtraEditors.CheckEdit
        Me.edtGrooveLocation = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.LargeGroove = New DevExpress.Utils.ImageCollection(Me.components)
        Me.edtTopDiam2 = New DevExpress.XtraEditors.TextEdit
        Me.edtBotCBDim = New DevExpress.XtraEditors.TextEdit
        Me.edtBotCBType = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.LargeCornerBreak = New DevExpress.Utils.ImageCollection(Me.components)
        Me.edtTopCBDim = New DevExpress.XtraEditors.TextEdit
        Me.edtTopCBType = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.edtZOffset = New DevExpress.XtraEditors.TextEdit
        Me.edtSpinTurret = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.LargeSpindleTurret = New DevExpress.Utils.ImageCollection(Me.components)
        Me.edtBottomDiam = New DevExpress.XtraEditors.TextEdit
        Me.edtTopDiam1 = New DevExpress.XtraEditors.TextEdit
        Me.edtWidth = New DevExpress.XtraEditors.TextEdit
        Me.btnAccept = New DevExpress.XtraEditors.SimpleButton
        Me.ButtonImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lcgGeometry = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lciWidth = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciEnableTopDiam2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciTopDiam1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciBottomDiam = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciTopDiam2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lcgFaceGroove = New DevExpress.XtraLayout.LayoutControlGroup
        Me.lciInnerDiam = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem
        Me.lciWall2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.SmallGroove = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SmallCornerBreak = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SmallSpindleTurret = New DevExpress.Utils.ImageCollection(Me.components)
        Me.DxErrorProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.edtWall2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtEnableWall2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtWall1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtOuterDiam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtInnerDiam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtEnableTopDiam2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtGrooveLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtTopDiam2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtBotCBDim.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtBotCBType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeCornerBreak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtTopCBDim.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtTopCBType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtZOffset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtSpinTurret.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeSpindleTurret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtBottomDiam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtTopDiam1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgGeometry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEnableTopDiam2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTopDiam1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBottomDiam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTopDiam2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFaceGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInnerDiam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWall2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmallGroove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmallCornerBreak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmallSpindleTurret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.edtWall2)
        Me.LayoutControl1.Controls.Add(Me.edtEnableWall2)
        Me.LayoutControl1.Controls.Add(Me.edtWall1)
        Me.LayoutControl1.Controls.Add(Me.edtOuterDiam)
        Me.LayoutControl1.Controls.Add(Me.edtInnerDiam)
        Me.LayoutControl1.Controls.Add(Me.edtEnableTopDiam2)
        Me.LayoutControl1.Controls.Add(Me.edtGrooveLocation)
        Me.LayoutControl1.Controls.Add(Me.edtTopDiam2)
        Me.LayoutControl1.Controls.Add(Me.edtBotCBDim)
        Me.LayoutControl1.Controls.Add(Me.edtBotCBType)
        Me.LayoutControl1.Controls.Add(Me.edtTopCBDim)
        Me.LayoutControl1.Controls.Add(Me.edtTopCBType)
        Me.LayoutControl1.Controls.Add(Me.edtZOffset)
        Me.LayoutControl1.Controls.Add(Me.edtSpinTurret)
        Me.LayoutControl1.Controls.Add(Me.edtBottomDiam)
        Me.LayoutControl1.Controls.Add(Me.edtTopDiam1)
        Me.LayoutControl1.Controls.Add(Me.edtWidth)
        Me.LayoutControl1.Controls.Add(Me.btnAccept)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsFocus.EnableAutoTabOrder = False
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(277, 656)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'edtWall2
        '
        Me.edtWall2.Location = New System.Drawing.Point(155, 263)
        Me.edtWall2.Name = "edtWall2"
        Me.edtWall2.Size = New System.Drawing.Size(105, 20)
        Me.edtWall2.StyleController = Me.LayoutControl1
        Me.edtWall2.TabIndex = 7
        '
        'edtEnableWall2
        '
        Me.edtEnableWall2.Location = New System.Drawing.Point(132, 263)
        Me.edtEnableWall2.MaximumSize = New System.Drawing.Size(19, 19)
        Me.edtEnableWall2.MinimumSize = New System.Drawing.Size(19, 19)
        Me.edtEnableWall2.Name = "edtEnableWall2"
        Me.edtEnableWall2.Properties.Caption = ""
        Me.edtEnableWall2.Size = New System.Drawing.Size(19, 19)
        Me.edtEnableWall2.StyleController = Me.LayoutControl1
        Me.edtEnableWall2.TabIndex = 6
        '
        'edtWall1
        '
        Me.edtWall1.Location = New System.Drawing.Point(132, 239)
        Me.edtWall1.Name = "edtWall1"
        Me.edtWall1.Size = New System.Drawing.Size(128, 20)
        Me.edtWall1.StyleController = Me.LayoutControl1
        Me.edtWall1.TabIndex = 5
        '
        'edtOuterDiam
        '
        Me.edtOuterDiam.Location = New System.Drawing.Point(132, 215)
        Me.edtOuterDiam.Name = "edtOuterDiam"
        Me.edtOuterDiam.Size = New System.Drawing.Size(128, 20)
        Me.edtOuterDiam.StyleController = Me.LayoutControl1
        Me.edtOuterDiam.TabIndex = 4
        '
        'edtInnerDiam
        '
        Me.edtInnerDiam.Location = New System.Drawing.Point(132, 191)
        Me.edtInnerDiam.Name = "edtInnerDiam"
        Me.edtInnerDiam.Size = New System.Drawing.Size(128, 20)
        Me.edtInnerDiam.StyleController = Me.LayoutControl1
        Me.edtInnerDiam.TabIndex = 3
        '
        'edtEnableTopDiam2
        '
        Me.edtEnableTopDiam2.Location = New System.Drawing.Point(132, 111)
        Me.edtEnableTopDiam2.MaximumSize = New System.Drawing.Size(19, 19)
        Me.edtEnableTopDiam2.MinimumSize = New System.Drawing.Size(19, 19)
        Me.edtEnableTopDiam2.Name = "edtEnableTopDiam2"
        Me.edtEnableTopDiam2.Properties.Caption = ""
        Me.edtEnableTopDiam2.Size = New System.Drawing.Size(19, 19)
        Me.edtEnableTopDiam2.StyleController = Me.LayoutControl1
        Me.edtEnableTopDiam2.TabIndex = 5
        Me.edtEnableTopDiam2.ToolTip = "Enable"
        '
        'edtGrooveLocation
        '
        Me.edtGrooveLocation.EditValue = "0"
        Me.edtGrooveLocation.Location = New System.Drawing.Point(132, 319)
        Me.edtGrooveLocation.Name = "edtGrooveLocation"
        Me.edtGrooveLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtGrooveLocation.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("OD", "0", 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("ID", "1", 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Face", "2", 2)})
        Me.edtGrooveLocation.Properties.LargeImages = Me.LargeGroove
        Me.edtGrooveLocation.Size = New System.Drawing.Size(128, 34)
        Me.edtGrooveLocation.StyleController = Me.LayoutControl1
        Me.edtGrooveLocation.TabIndex = 8
        '
        'LargeGroove
        '
        Me.LargeGroove.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargeGroove.ImageStream = CType(resources.GetObject("LargeGroove.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.LargeGroove.Images.SetKeyName(0, "GrooveType_OD_LG.png")
        Me.LargeGroove.Images.SetKeyName(1, "GrooveType_ID_LG.png")
        Me.LargeGroove.Images.SetKeyName(2, "GrooveType_Face_LG.png")
        '
        'edtTopDiam2
        '
        Me.edtTopDiam2.Location = New System.Drawing.Point(155, 111)
        Me.edtTopDiam2.Name = "edtTopDiam2"
        Me.edtTopDiam2.Size = New System.Drawing.Size(105, 20)
        Me.edtTopDiam2.StyleController = Me.LayoutControl1
        Me.edtTopDiam2.TabIndex = 6
        '
        'edtBotCBDim
        '
        Me.edtBotCBDim.Location = New System.Drawing.Point(132, 583)
        Me.edtBotCBDim.Name = "edtBotCBDim"
        Me.edtBotCBDim.Size = New System.Drawing.Size(128, 20)
        Me.edtBotCBDim.StyleController = Me.LayoutControl1
        Me.edtBotCBDim.TabIndex = 14
        '
        'edtBotCBType
        '
        Me.edtBotCBType.EditValue = 2
        Me.edtBotCBType.Location = New System.Drawing.Point(132, 545)
        Me.edtBotCBType.Name = "edtBotCBType"
        Me.edtBotCBType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtBotCBType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("None", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Chamfer", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Fillet", 2, 2)})
        Me.edtBotCBType.Properties.LargeImages = Me.LargeCornerBreak
        Me.edtBotCBType.Size = New System.Drawing.Size(128, 34)
        Me.edtBotCBType.StyleController = Me.LayoutControl1
        Me.edtBotCBType.TabIndex = 13
        '
        'LargeCornerBreak
        '
        Me.LargeCornerBreak.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargeCornerBreak.ImageStream = CType(resources.GetObject("LargeCornerBreak.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.LargeCornerBreak.Images.SetKeyName(0, "NoCBLG.png")
        Me.LargeCornerBreak.Images.SetKeyName(1, "ChamferLG.png")
        Me.LargeCornerBreak.Images.SetKeyName(2, "FilletLG.png")
        '
        'edtTopCBDim
        '
        Me.edtTopCBDim.Location = New System.Drawing.Point(132, 489)
        Me.edtTopCBDim.Name = "edtTopCBDim"
        Me.edtTopCBDim.Size = New System.Drawing.Size(128, 20)
        Me.edtTopCBDim.StyleController = Me.LayoutControl1
        Me.edtTopCBDim.TabIndex = 12
        '
        'edtTopCBType
        '
        Me.edtTopCBType.EditValue = 1
        Me.edtTopCBType.Location = New System.Drawing.Point(132, 451)
        Me.edtTopCBType.Name = "edtTopCBType"
        Me.edtTopCBType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtTopCBType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("None", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Chamfer", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Fillet", 2, 2)})
        Me.edtTopCBType.Properties.LargeImages = Me.LargeCornerBreak
        Me.edtTopCBType.Size = New System.Drawing.Size(128, 34)
        Me.edtTopCBType.StyleController = Me.LayoutControl1
        Me.edtTopCBType.TabIndex = 11
        '
        'edtZOffset
        '
        Me.edtZOffset.Location = New System.Drawing.Point(132, 357)
        Me.edtZOffset.Name = "edtZOffset"
        Me.edtZOffset.Size = New System.Drawing.Size(128, 20)
        Me.edtZOffset.StyleController = Me.LayoutControl1
        Me.edtZOffset.TabIndex = 9
        '
        'edtSpinTurret
        '
        Me.edtSpinTurret.EditValue = 1
        Me.edtSpinTurret.Location = New System.Drawing.Point(132, 381)
        Me.edtSpinTurret.Name = "edtSpinTurret"
        Me.edtSpinTurret.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtSpinTurret.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Right Upper", 1, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Right Lower", 4, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Left Upper", 2, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Left Lower", 3, 3)})
        Me.edtSpinTurret.Properties.LargeImages = Me.LargeSpindleTurret
        Me.edtSpinTurret.Size = New System.Drawing.Size(128, 34)
        Me.edtSpinTurret.StyleController = Me.LayoutControl1
        Me.edtSpinTurret.TabIndex = 10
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
        'edtBottomDiam
        '
        Me.edtBottomDiam.Location = New System.Drawing.Point(132, 135)
        Me.edtBottomDiam.Name = "edtBottomDiam"
        Me.edtBottomDiam.Size = New System.Drawing.Size(128, 20)
        Me.edtBottomDiam.StyleController = Me.LayoutControl1
        Me.edtBottomDiam.TabIndex = 7
        '
        'edtTopDiam1
        '
        Me.edtTopDiam1.Location = New System.Drawing.Point(132, 87)
        Me.edtTopDiam1.Name = "edtTopDiam1"
        Me.edtTopDiam1.Size = New System.Drawing.Size(128, 20)
        Me.edtTopDiam1.StyleController = Me.LayoutControl1
        Me.edtTopDiam1.TabIndex = 4
        '
        'edtWidth
        '
        Me.edtWidth.Location = New System.Drawing.Point(132, 63)
        Me.edtWidth.Name = "edtWidth"
        Me.edtWidth.Size = New System.Drawing.Size(128, 20)
        Me.edtWidth.StyleController = Me.LayoutControl1
        Me.edtWidth.TabIndex = 3
        '
        'btnAccept
        '
        Me.btnAccept.ImageIndex = 0
        Me.btnAccept.ImageList = Me.ButtonImages
        Me.btnAccept.Location = New System.Drawing.Point(2, 2)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(66, 22)
        Me.btnAccept.StyleController = Me.LayoutControl1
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
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Exit"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem4, Me.EmptySpaceItem1, Me.TabbedControlGroup1})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(277, 656)
        Me.LayoutControlGroup1.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.btnCancel
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(70, 0)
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
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnAccept
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(70, 26)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(70, 26)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(70, 26)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "LayoutControlItem4"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(140, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(137, 26)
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
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(277, 630)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2})
        Me.TabbedControlGroup1.Text = "TabbedControlGroup1"
        Me.TabbedControlGroup1.TextLocation = DevExpress.Utils.Locations.Top
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CustomizationFormText = "LayoutControlGroup2"
        Me.LayoutControlGroup2.ExpandButtonLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutControlGroup2.ExpandButtonVisible = True
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgGeometry, Me.LayoutControlGroup3, Me.LayoutControlGroup6, Me.LayoutControlGroup7, Me.lcgFaceGroove})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(237, 612)
        Me.LayoutControlGroup2.Text = "General"
        '
        'lcgGeometry
        '
        Me.lcgGeometry.CustomizationFormText = "Groove Geometry"
        Me.lcgGeometry.ExpandButtonVisible = True
        Me.lcgGeometry.ExpandOnDoubleClick = True
        Me.lcgGeometry.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciWidth, Me.lciEnableTopDiam2, Me.lciTopDiam1, Me.lciBottomDiam, Me.lciTopDiam2})
        Me.lcgGeometry.Location = New System.Drawing.Point(0, 0)
        Me.lcgGeometry.Name = "lcgGeometry"
        Me.lcgGeometry.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.lcgGeometry.Size = New System.Drawing.Size(237, 128)
        Me.lcgGeometry.Text = "Groove Geometry"
        '
        'lciWidth
        '
        Me.lciWidth.Control = Me.edtWidth
        Me.lciWidth.CustomizationFormText = "Groove Width"
        Me.lciWidth.Location = New System.Drawing.Point(0, 0)
        Me.lciWidth.Name = "lciWidth"
        Me.lciWidth.Size = New System.Drawing.Size(225, 24)
        Me.lciWidth.Text = "Width"
        Me.lciWidth.TextSize = New System.Drawing.Size(89, 13)
        '
        'lciEnableTopDiam2
        '
        Me.lciEnableTopDiam2.Control = Me.edtEnableTopDiam2
        Me.lciEnableTopDiam2.CustomizationFormText = "Top Diam 2"
        Me.lciEnableTopDiam2.Location = New System.Drawing.Point(0, 48)
        Me.lciEnableTopDiam2.Name = "lciEnableTopDiam2"
        Me.lciEnableTopDiam2.Size = New System.Drawing.Size(116, 24)
        Me.lciEnableTopDiam2.Text = "Top Diam 2"
        Me.lciEnableTopDiam2.TextSize = New System.Drawing.Size(89, 13)
        '
        'lciTopDiam1
        '
        Me.lciTopDiam1.Control = Me.edtTopDiam1
        Me.lciTopDiam1.CustomizationFormText = "Groove Top Diam"
        Me.lciTopDiam1.Location = New System.Drawing.Point(0, 24)
        Me.lciTopDiam1.Name = "lciTopDiam1"
        Me.lciTopDiam1.Size = New System.Drawing.Size(225, 24)
        Me.lciTopDiam1.Text = "Top Diam 1"
        Me.lciTopDiam1.TextSize = New System.Drawing.Size(89, 13)
        '
        'lciBottomDiam
        '
        Me.lciBottomDiam.Control = Me.edtBottomDiam
        Me.lciBottomDiam.CustomizationFormText = "Groove Bottom Diam"
        Me.lciBottomDiam.Location = New System.Drawing.Point(0, 72)
        Me.lciBottomDiam.Name = "lciBottomDiam"
        Me.lciBottomDiam.Size = New System.Drawing.Size(225, 24)
        Me.lciBottomDiam.Text = "Bottom Diam"
        Me.lciBottomDiam.TextSize = New System.Drawing.Size(89, 13)
        '
        'lciTopDiam2
        '
        Me.lciTopDiam2.Control = Me.edtTopDiam2
        Me.lciTopDiam2.CustomizationFormText = "Top Diam 2"
        Me.lciTopDiam2.Location = New System.Drawing.Point(116, 48)
        Me.lciTopDiam2.Name = "lciTopDiam2"
        Me.lciTopDiam2.Size = New System.Drawing.Size(109, 24)
        Me.lciTopDiam2.Text = "Top Diam 2"
        Me.lciTopDiam2.TextSize = New System.Drawing.Size(0, 0)
        Me.lciTopDiam2.TextToControlDistance = 0
        Me.lciTopDiam2.TextVisible = False
        Me.lciTopDiam2.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Spindle And Turret"
        Me.LayoutControlGroup3.ExpandButtonVisible = True
        Me.LayoutControlGroup3.ExpandOnDoubleClick = True
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem13})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 256)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(237, 132)
        Me.LayoutControlGroup3.Text = "Groove Location"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.edtSpinTurret
        Me.LayoutControlItem7.CustomizationFormText = "Spindle And Turret"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 62)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(225, 38)
        Me.LayoutControlItem7.Text = "Spindle And Turret"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(89, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.edtZOffset
        Me.LayoutControlItem8.CustomizationFormText = "Z Offset"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 38)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(225, 24)
        Me.LayoutControlItem8.Text = "Z Offset"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(89, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.edtGrooveLocation
        Me.LayoutControlItem13.CustomizationFormText = "Feature Position"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(225, 38)
        Me.LayoutControlItem13.Text = "Feature Position"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(89, 13)
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.CustomizationFormText = "Top Corner Breaks"
        Me.LayoutControlGroup6.ExpandButtonVisible = True
        Me.LayoutControlGroup6.ExpandOnDoubleClick = True
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem9})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 388)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(237, 94)
        Me.LayoutControlGroup6.Text = "Top Corner Breaks"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.edtTopCBType
        Me.LayoutControlItem3.CustomizationFormText = "Type"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(225, 38)
        Me.LayoutControlItem3.Text = "Type"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(89, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.edtTopCBDim
        Me.LayoutControlItem9.CustomizationFormText = "Dimension"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 38)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(225, 24)
        Me.LayoutControlItem9.Text = "Dimension"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(89, 13)
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.CustomizationFormText = "Bottom Corner Breaks"
        Me.LayoutControlGroup7.ExpandButtonVisible = True
        Me.LayoutControlGroup7.ExpandOnDoubleClick = True
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem11})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 482)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(237, 130)
        Me.LayoutControlGroup7.Text = "Bottom Corner Breaks"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.edtBotCBType
        Me.LayoutControlItem10.CustomizationFormText = "Type"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(225, 38)
        Me.LayoutControlItem10.Text = "Type"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(89, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.edtBotCBDim
        Me.LayoutControlItem11.CustomizationFormText = "Dimension"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 38)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(225, 60)
        Me.LayoutControlItem11.Text = "Dimension"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(89, 13)
        '
        'lcgFaceGroove
        '
        Me.lcgFaceGroove.CustomizationFormText = "Groove Geometry"
        Me.lcgFaceGroove.ExpandButtonVisible = True
        Me.lcgFaceGroove.ExpandOnDoubleClick = True
        Me.lcgFaceGroove.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciInnerDiam, Me.LayoutControlItem2, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.lciWall2})
        Me.lcgFaceGroove.Location = New System.Drawing.Point(0, 128)
        Me.lcgFaceGroove.Name = "lcgFaceGroove"
        Me.lcgFaceGroove.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.lcgFaceGroove.Size = New System.Drawing.Size(237, 128)
        Me.lcgFaceGroove.Text = "Groove Geometry"
        '
        'lciInnerDiam
        '
        Me.lciInnerDiam.Control = Me.edtInnerDiam
        Me.lciInnerDiam.CustomizationFormText = "Inner Diam"
        Me.lciInnerDiam.Location = New System.Drawing.Point(0, 0)
        Me.lciInnerDiam.Name = "lciInnerDiam"
        Me.lciInnerDiam.Size = New System.Drawing.Size(225, 24)
        Me.lciInnerDiam.Text = "Inner Diam"
        Me.lciInnerDiam.TextSize = New System.Drawing.Size(89, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.edtOuterDiam
        Me.LayoutControlItem2.CustomizationFormText = "Outer Diam"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(225, 24)
        Me.LayoutControlItem2.Text = "Outer Diam"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(89, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.edtWall1
        Me.LayoutControlItem5.CustomizationFormText = "Wall 1"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(225, 24)
        Me.LayoutControlItem5.Text = "Wall 1"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(89, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.edtEnableWall2
        Me.LayoutControlItem6.CustomizationFormText = "Wall 2"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(116, 24)
        Me.LayoutControlItem6.Text = "Wall 2"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(89, 13)
        '
        'lciWall2
        '
        Me.lciWall2.Control = Me.edtWall2
        Me.lciWall2.CustomizationFormText = "lciWall2"
        Me.lciWall2.Location = New System.Drawing.Point(116, 72)
        Me.lciWall2.Name = "lciWall2"
        Me.lciWall2.Size = New System.Drawing.Size(109, 24)
        Me.lciWall2.Text = "lciWall2"
        Me.lciWall2.TextSize = New System.Drawing.Size(0, 0)
        Me.lciWall2.TextToControlDistance = 0
        Me.lciWall2.TextVisible = False
        Me.lciWall2.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'SmallGroove
        '
        Me.SmallGroove.ImageStream = CType(resources.GetObject("SmallGroove.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.SmallGroove.Images.SetKeyName(0, "GrooveType_OD_SM.png")
        Me.SmallGroove.Images.SetKeyName(1, "GrooveType_ID_SM.png")
        Me.SmallGroove.Images.SetKeyName(2, "GrooveType_Face_SM.png")
        '
        'SmallCornerBreak
        '
        Me.SmallCornerBreak.ImageStream = CType(resources.GetObject("SmallCornerBreak.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.SmallCornerBreak.Images.SetKeyName(0, "NoCBSM.png")
        Me.SmallCornerBreak.Images.SetKeyName(1, "ChamferSM.png")
        Me.SmallCornerBreak.Images.SetKeyName(2, "FilletSM.png")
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
        'frmGroove
        '
        Me.AcceptButton = Me.btnAccept
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(277, 656)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmGroove"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.edtWall2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtEnableWall2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtWall1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtOuterDiam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtInnerDiam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtEnableTopDiam2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtGrooveLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtTopDiam2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtBotCBDim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtBotCBType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeCornerBreak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtTopCBDim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtTopCBType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtZOffset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtSpinTurret.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeSpindleTurret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtBottomDiam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtTopDiam1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgGeometry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEnableTopDiam2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTopDiam1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBottomDiam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTopDiam2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFaceGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInnerDiam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWall2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmallGroove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmallCornerBreak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmallSpindleTurret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnAccept As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonImages As DevExpress.Utils.ImageCollection
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents edtWidth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciWidth As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtBottomDiam As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtTopDiam1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciTopDiam1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciBottomDiam As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgGeometry As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LargeSpindleTurret As DevExpress.Utils.ImageCollection
    Friend WithEvents edtSpinTurret As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents SmallSpindleTurret As DevExpress.Utils.ImageCollection
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtZOffset As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents edtTopCBDim As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtTopCBType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LargeCornerBreak As DevExpress.Utils.ImageCollection
    Friend WithEvents SmallCornerBreak As DevExpress.Utils.ImageCollection
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtBotCBDim As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtBotCBType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DxErrorProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents edtTopDiam2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciTopDiam2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtGrooveLocation As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LargeGroove As DevExpress.Utils.ImageCollection
    Friend WithEvents SmallGroove As DevExpress.Utils.ImageCollection
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtEnableTopDiam2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lciEnableTopDiam2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtInnerDiam As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcgFaceGroove As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciInnerDiam As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtWall2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtEnableWall2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents edtWall1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtOuterDiam As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWall2 As DevExpress.XtraLayout.LayoutControlItem
End Class
