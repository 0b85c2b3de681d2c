<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThread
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmThread))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.ButtonImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.btnAccept = New DevExpress.XtraEditors.SimpleButton
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl
        Me.edtSpinTurret = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.LargeSpindleTurret = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SmallSpindleTurret = New DevExpress.Utils.ImageCollection(Me.components)
        Me.edtThreadLocation = New DevExpress.XtraEditors.ImageComboBoxEdit
        Me.LargeThread = New DevExpress.Utils.ImageCollection(Me.components)
        Me.SmallThread = New DevExpress.Utils.ImageCollection(Me.components)
        Me.edtLength = New DevExpress.XtraEditors.TextEdit
        Me.edtZOffset = New DevExpress.XtraEditors.TextEdit
        Me.edtMinorDiam = New DevExpress.XtraEditors.TextEdit
        Me.edtMajorDiam = New DevExpress.XtraEditors.TextEdit
        Me.edtLead = New DevExpress.XtraEditors.TextEdit
        Me.edtNomDiam = New DevExpress.XtraEditors.TextEdit
        Me.btnThreadSelect = New DevExpress.XtraEditors.SimpleButton
        Me.edtDesignation = New DevExpress.XtraEditors.TextEdit
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem
        Me.DxErrorProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        CType(Me.ButtonImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.edtSpinTurret.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeSpindleTurret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmallSpindleTurret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtThreadLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LargeThread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SmallThread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtZOffset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtMinorDiam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtMajorDiam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtLead.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtNomDiam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtDesignation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonImages
        '
        Me.ButtonImages.ImageStream = CType(resources.GetObject("ButtonImages.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ButtonImages.Images.SetKeyName(0, "Check.png")
        Me.ButtonImages.Images.SetKeyName(1, "X.png")
        Me.ButtonImages.Images.SetKeyName(2, "ThreadDBSM.png")
        '
        'btnAccept
        '
        Me.btnAccept.ImageIndex = 0
        Me.btnAccept.ImageList = Me.ButtonImages
        Me.btnAccept.Location = New System.Drawing.Point(2, 2)
        Me.btnAccept.Name = "btnAccept"
        Me.btnAccept.Size = New System.Drawing.Size(66, 22)
        Me.btnAccept.StyleController = Me.LayoutControl1
        ToolTipItem1.Text = "Press the 'Enter' key"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnAccept.SuperTip = SuperToolTip1
        Me.btnAccept.TabIndex = 1
        Me.btnAccept.Text = "Apply"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.edtSpinTurret)
        Me.LayoutControl1.Controls.Add(Me.edtThreadLocation)
        Me.LayoutControl1.Controls.Add(Me.edtLength)
        Me.LayoutControl1.Controls.Add(Me.edtZOffset)
        Me.LayoutControl1.Controls.Add(Me.edtMinorDiam)
        Me.LayoutControl1.Controls.Add(Me.edtMajorDiam)
        Me.LayoutControl1.Controls.Add(Me.edtLead)
        Me.LayoutControl1.Controls.Add(Me.edtNomDiam)
        Me.LayoutControl1.Controls.Add(Me.btnThreadSelect)
        Me.LayoutControl1.Controls.Add(Me.edtDesignation)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.btnAccept)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(276, 391)
        Me.LayoutControl1.TabIndex = 3
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'edtSpinTurret
        '
        Me.edtSpinTurret.EditValue = CType(1, Object)
        Me.edtSpinTurret.Location = New System.Drawing.Point(133, 333)
        Me.edtSpinTurret.Name = "edtSpinTurret"
        Me.edtSpinTurret.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtSpinTurret.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Right Upper", CType(1, Object), 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Right Lower", CType(4, Object), 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Left Upper", CType(2, Object), 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Left Lower", CType(3, Object), 3)})
        Me.edtSpinTurret.Properties.LargeImages = Me.LargeSpindleTurret
        Me.edtSpinTurret.Size = New System.Drawing.Size(124, 34)
        Me.edtSpinTurret.StyleController = Me.LayoutControl1
        Me.edtSpinTurret.TabIndex = 12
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
        'SmallSpindleTurret
        '
        Me.SmallSpindleTurret.ImageStream = CType(resources.GetObject("SmallSpindleTurret.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.SmallSpindleTurret.Images.SetKeyName(0, "TurrSpinLocation_SM_RU.png")
        Me.SmallSpindleTurret.Images.SetKeyName(1, "TurrSpinLocation_SM_RL.png")
        Me.SmallSpindleTurret.Images.SetKeyName(2, "TurrSpinLocation_SM_LU.png")
        Me.SmallSpindleTurret.Images.SetKeyName(3, "TurrSpinLocation_SM_LL.png")
        '
        'edtThreadLocation
        '
        Me.edtThreadLocation.EditValue = CType("0", Object)
        Me.edtThreadLocation.Location = New System.Drawing.Point(133, 271)
        Me.edtThreadLocation.Name = "edtThreadLocation"
        Me.edtThreadLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.edtThreadLocation.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("OD Thread", CType("0", Object), 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("ID Thread", CType("1", Object), 1)})
        Me.edtThreadLocation.Properties.LargeImages = Me.LargeThread
        Me.edtThreadLocation.Size = New System.Drawing.Size(124, 34)
        Me.edtThreadLocation.StyleController = Me.LayoutControl1
        Me.edtThreadLocation.TabIndex = 10
        '
        'LargeThread
        '
        Me.LargeThread.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargeThread.ImageStream = CType(resources.GetObject("LargeThread.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.LargeThread.Images.SetKeyName(0, "ThreadLG.png")
        Me.LargeThread.Images.SetKeyName(1, "ThreadIDLG.png")
        '
        'SmallThread
        '
        Me.SmallThread.ImageStream = CType(resources.GetObject("SmallThread.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.SmallThread.Images.SetKeyName(0, "ThreadSM.png")
        Me.SmallThread.Images.SetKeyName(1, "ThreadIDSM.png")
        '
        'edtLength
        '
        Me.edtLength.Location = New System.Drawing.Point(133, 211)
        Me.edtLength.Name = "edtLength"
        Me.edtLength.Size = New System.Drawing.Size(124, 20)
        Me.edtLength.StyleController = Me.LayoutControl1
        Me.edtLength.TabIndex = 9
        '
        'edtZOffset
        '
        Me.edtZOffset.Location = New System.Drawing.Point(133, 309)
        Me.edtZOffset.Name = "edtZOffset"
        Me.edtZOffset.Size = New System.Drawing.Size(124, 20)
        Me.edtZOffset.StyleController = Me.LayoutControl1
        Me.edtZOffset.TabIndex = 11
        '
        'edtMinorDiam
        '
        Me.edtMinorDiam.Location = New System.Drawing.Point(133, 187)
        Me.edtMinorDiam.Name = "edtMinorDiam"
        Me.edtMinorDiam.Size = New System.Drawing.Size(124, 20)
        Me.edtMinorDiam.StyleController = Me.LayoutControl1
        Me.edtMinorDiam.TabIndex = 8
        '
        'edtMajorDiam
        '
        Me.edtMajorDiam.Location = New System.Drawing.Point(133, 163)
        Me.edtMajorDiam.Name = "edtMajorDiam"
        Me.edtMajorDiam.Size = New System.Drawing.Size(124, 20)
        Me.edtMajorDiam.StyleController = Me.LayoutControl1
        Me.edtMajorDiam.TabIndex = 7
        '
        'edtLead
        '
        Me.edtLead.Location = New System.Drawing.Point(133, 139)
        Me.edtLead.Name = "edtLead"
        Me.edtLead.Size = New System.Drawing.Size(124, 20)
        Me.edtLead.StyleController = Me.LayoutControl1
        Me.edtLead.TabIndex = 6
        '
        'edtNomDiam
        '
        Me.edtNomDiam.Location = New System.Drawing.Point(133, 115)
        Me.edtNomDiam.Name = "edtNomDiam"
        Me.edtNomDiam.Size = New System.Drawing.Size(124, 20)
        Me.edtNomDiam.StyleController = Me.LayoutControl1
        Me.edtNomDiam.TabIndex = 5
        '
        'btnThreadSelect
        '
        Me.btnThreadSelect.ImageIndex = 2
        Me.btnThreadSelect.ImageList = Me.ButtonImages
        Me.btnThreadSelect.Location = New System.Drawing.Point(41, 65)
        Me.btnThreadSelect.Name = "btnThreadSelect"
        Me.btnThreadSelect.Size = New System.Drawing.Size(59, 22)
        Me.btnThreadSelect.StyleController = Me.LayoutControl1
        Me.btnThreadSelect.TabIndex = 3
        Me.btnThreadSelect.Text = "Select"
        Me.btnThreadSelect.ToolTip = "Select a thread from the database"
        '
        'edtDesignation
        '
        Me.edtDesignation.Location = New System.Drawing.Point(133, 91)
        Me.edtDesignation.Name = "edtDesignation"
        Me.edtDesignation.Size = New System.Drawing.Size(124, 20)
        Me.edtDesignation.StyleController = Me.LayoutControl1
        Me.edtDesignation.TabIndex = 4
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
        ToolTipItem2.Text = "Press the 'Esc' key"
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnCancel.SuperTip = SuperToolTip2
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Exit"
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
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(276, 391)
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
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(136, 26)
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
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(276, 365)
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
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(236, 347)
        Me.LayoutControlGroup2.Text = "General"
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.CustomizationFormText = "Thread Geometry"
        Me.LayoutControlGroup3.ExpandButtonVisible = True
        Me.LayoutControlGroup3.ExpandOnDoubleClick = True
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.EmptySpaceItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem11})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(236, 206)
        Me.LayoutControlGroup3.Text = "Thread Geometry"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnThreadSelect
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(63, 26)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(63, 26)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(63, 26)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.Text = "LayoutControlItem5"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextToControlDistance = 0
        Me.LayoutControlItem5.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.CustomizationFormText = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(63, 0)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(157, 26)
        Me.EmptySpaceItem2.Text = "EmptySpaceItem2"
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.edtDesignation
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(220, 24)
        Me.LayoutControlItem3.Text = "Designation"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.edtNomDiam
        Me.LayoutControlItem4.CustomizationFormText = "Nominal Diameter"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 50)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(220, 24)
        Me.LayoutControlItem4.Text = "Nominal Diameter"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.edtLead
        Me.LayoutControlItem6.CustomizationFormText = "Lead"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 74)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(220, 24)
        Me.LayoutControlItem6.Text = "Lead"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.edtMajorDiam
        Me.LayoutControlItem7.CustomizationFormText = "Major Diameter"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 98)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(220, 24)
        Me.LayoutControlItem7.Text = "Major Diameter"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.edtMinorDiam
        Me.LayoutControlItem8.CustomizationFormText = "Minor Diameter"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 122)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(220, 24)
        Me.LayoutControlItem8.Text = "Minor Diameter"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.edtLength
        Me.LayoutControlItem11.CustomizationFormText = "Length"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 146)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(220, 24)
        Me.LayoutControlItem11.Text = "Length"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "Thread Location"
        Me.LayoutControlGroup4.ExpandButtonVisible = True
        Me.LayoutControlGroup4.ExpandOnDoubleClick = True
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem12, Me.LayoutControlItem9})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 206)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(236, 141)
        Me.LayoutControlGroup4.Text = "Thread Location"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.edtZOffset
        Me.LayoutControlItem10.CustomizationFormText = "Z Offset"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 38)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(220, 24)
        Me.LayoutControlItem10.Text = "Z Offset"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.edtThreadLocation
        Me.LayoutControlItem12.CustomizationFormText = "OD / ID"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(220, 38)
        Me.LayoutControlItem12.Text = "OD / ID"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(88, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.edtSpinTurret
        Me.LayoutControlItem9.CustomizationFormText = "Spindle and Turret"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 62)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(220, 43)
        Me.LayoutControlItem9.Text = "Spindle and Turret"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(88, 13)
        '
        'DxErrorProvider1
        '
        Me.DxErrorProvider1.ContainerControl = Me.LayoutControl1
        '
        'frmThread
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(276, 391)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmThread"
        Me.Text = "frmThread"
        CType(Me.ButtonImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.edtSpinTurret.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeSpindleTurret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmallSpindleTurret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtThreadLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LargeThread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SmallThread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtZOffset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtMinorDiam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtMajorDiam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtLead.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtNomDiam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtDesignation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonImages As DevExpress.Utils.ImageCollection
    Friend WithEvents btnAccept As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents edtDesignation As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnThreadSelect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents edtMinorDiam As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtMajorDiam As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtLead As DevExpress.XtraEditors.TextEdit
    Friend WithEvents edtNomDiam As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LargeSpindleTurret As DevExpress.Utils.ImageCollection
    Friend WithEvents SmallSpindleTurret As DevExpress.Utils.ImageCollection
    Friend WithEvents DxErrorProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents edtZOffset As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtLength As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtThreadLocation As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LargeThread As DevExpress.Utils.ImageCollection
    Friend WithEvents SmallThread As DevExpress.Utils.ImageCollection
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents edtSpinTurret As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
End Class
