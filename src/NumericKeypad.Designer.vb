<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumericKeypad
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NumericKeypad))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.KeyR4C4 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR4C2 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR4C3 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR4C1 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR2C4 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR3C3 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR3C2 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR3C1 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR2C3 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR2C2 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR2C1 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR1C4 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR1C3 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR1C2 = New DevExpress.XtraEditors.SimpleButton()
        Me.KeyR1C1 = New DevExpress.XtraEditors.SimpleButton()
        Me.RootGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.KeyR1C1Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR1C2Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR1C3Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR1C4Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR2C1Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR2C2Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR2C3Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR3C1Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR3C2Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR3C3Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR2C4Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR4C1Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR4C3Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR4C2Item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.KeyR4C4Item = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR1C1Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR1C2Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR1C3Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR1C4Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR2C1Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR2C2Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR2C3Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR3C1Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR3C2Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR3C3Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR2C4Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR4C1Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR4C3Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR4C2Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KeyR4C4Item, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.KeyR4C4)
        Me.MainLayout.Controls.Add(Me.KeyR4C2)
        Me.MainLayout.Controls.Add(Me.KeyR4C3)
        Me.MainLayout.Controls.Add(Me.KeyR4C1)
        Me.MainLayout.Controls.Add(Me.KeyR2C4)
        Me.MainLayout.Controls.Add(Me.KeyR3C3)
        Me.MainLayout.Controls.Add(Me.KeyR3C2)
        Me.MainLayout.Controls.Add(Me.KeyR3C1)
        Me.MainLayout.Controls.Add(Me.KeyR2C3)
        Me.MainLayout.Controls.Add(Me.KeyR2C2)
        Me.MainLayout.Controls.Add(Me.KeyR2C1)
        Me.MainLayout.Controls.Add(Me.KeyR1C4)
        Me.MainLayout.Controls.Add(Me.KeyR1C3)
        Me.MainLayout.Controls.Add(Me.KeyR1C2)
        Me.MainLayout.Controls.Add(Me.KeyR1C1)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "LayoutControl1"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1030, 307, 250, 350)
        Me.MainLayout.Root = Me.RootGroup
        Me.MainLayout.Size = New System.Drawing.Size(475, 271)
        Me.MainLayout.TabIndex = 1
        Me.MainLayout.Text = "LayoutControl1"
        '
        'KeyR4C4
        '
        Me.KeyR4C4.AllowFocus = False
        Me.KeyR4C4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR4C4.Appearance.Options.UseFont = True
        Me.KeyR4C4.Location = New System.Drawing.Point(368, 204)
        Me.KeyR4C4.Name = "ctrl_PointSeparator"
        Me.KeyR4C4.Size = New System.Drawing.Size(103, 63)
        Me.KeyR4C4.StyleController = Me.MainLayout
        Me.KeyR4C4.TabIndex = 18
        Me.KeyR4C4.Text = "."
        '
        'KeyR4C2
        '
        Me.KeyR4C2.AllowFocus = False
        Me.KeyR4C2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR4C2.Appearance.Options.UseFont = True
        Me.KeyR4C2.Image = CType(resources.GetObject("btn_9.Image"), System.Drawing.Image)
        Me.KeyR4C2.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.KeyR4C2.Location = New System.Drawing.Point(121, 204)
        Me.KeyR4C2.Name = "btn_9"
        Me.KeyR4C2.Size = New System.Drawing.Size(117, 63)
        Me.KeyR4C2.StyleController = Me.MainLayout
        Me.KeyR4C2.TabIndex = 17
        '
        'KeyR4C3
        '
        Me.KeyR4C3.AllowFocus = False
        Me.KeyR4C3.Image = CType(resources.GetObject("btn_6.Image"), System.Drawing.Image)
        Me.KeyR4C3.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.KeyR4C3.Location = New System.Drawing.Point(242, 204)
        Me.KeyR4C3.Name = "btn_6"
        Me.KeyR4C3.Size = New System.Drawing.Size(122, 63)
        Me.KeyR4C3.StyleController = Me.MainLayout
        Me.KeyR4C3.TabIndex = 16
        '
        'KeyR4C1
        '
        Me.KeyR4C1.AllowFocus = False
        Me.KeyR4C1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR4C1.Appearance.Options.UseFont = True
        Me.KeyR4C1.Location = New System.Drawing.Point(4, 204)
        Me.KeyR4C1.Name = "btn_1"
        Me.KeyR4C1.Size = New System.Drawing.Size(113, 63)
        Me.KeyR4C1.StyleController = Me.MainLayout
        Me.KeyR4C1.TabIndex = 15
        Me.KeyR4C1.Text = "0"
        '
        'KeyR2C4
        '
        Me.KeyR2C4.AllowFocus = False
        Me.KeyR2C4.Image = CType(resources.GetObject("btn_000.Image"), System.Drawing.Image)
        Me.KeyR2C4.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.KeyR2C4.Location = New System.Drawing.Point(368, 70)
        Me.KeyR2C4.Name = "btn_000"
        Me.KeyR2C4.Size = New System.Drawing.Size(103, 130)
        Me.KeyR2C4.StyleController = Me.MainLayout
        Me.KeyR2C4.TabIndex = 14
        '
        'KeyR3C3
        '
        Me.KeyR3C3.AllowFocus = False
        Me.KeyR3C3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR3C3.Appearance.Options.UseFont = True
        Me.KeyR3C3.Location = New System.Drawing.Point(242, 137)
        Me.KeyR3C3.Name = "btn_00"
        Me.KeyR3C3.Size = New System.Drawing.Size(122, 63)
        Me.KeyR3C3.StyleController = Me.MainLayout
        Me.KeyR3C3.TabIndex = 13
        Me.KeyR3C3.Text = "00"
        '
        'KeyR3C2
        '
        Me.KeyR3C2.AllowFocus = False
        Me.KeyR3C2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR3C2.Appearance.Options.UseFont = True
        Me.KeyR3C2.Location = New System.Drawing.Point(121, 137)
        Me.KeyR3C2.Name = "btn_0"
        Me.KeyR3C2.Size = New System.Drawing.Size(117, 63)
        Me.KeyR3C2.StyleController = Me.MainLayout
        Me.KeyR3C2.TabIndex = 12
        Me.KeyR3C2.Text = "0"
        '
        'KeyR3C1
        '
        Me.KeyR3C1.AllowFocus = False
        Me.KeyR3C1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR3C1.Appearance.Options.UseFont = True
        Me.KeyR3C1.Location = New System.Drawing.Point(4, 137)
        Me.KeyR3C1.Name = "btn_Plus"
        Me.KeyR3C1.Size = New System.Drawing.Size(113, 63)
        Me.KeyR3C1.StyleController = Me.MainLayout
        Me.KeyR3C1.TabIndex = 11
        Me.KeyR3C1.Text = "+,-"
        '
        'KeyR2C3
        '
        Me.KeyR2C3.AllowFocus = False
        Me.KeyR2C3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR2C3.Appearance.Options.UseFont = True
        Me.KeyR2C3.Location = New System.Drawing.Point(242, 70)
        Me.KeyR2C3.Name = "btn_3"
        Me.KeyR2C3.Size = New System.Drawing.Size(122, 63)
        Me.KeyR2C3.StyleController = Me.MainLayout
        Me.KeyR2C3.TabIndex = 10
        Me.KeyR2C3.Text = "3"
        '
        'KeyR2C2
        '
        Me.KeyR2C2.AllowFocus = False
        Me.KeyR2C2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR2C2.Appearance.Options.UseFont = True
        Me.KeyR2C2.Location = New System.Drawing.Point(121, 70)
        Me.KeyR2C2.Name = "btn_8"
        Me.KeyR2C2.Size = New System.Drawing.Size(117, 63)
        Me.KeyR2C2.StyleController = Me.MainLayout
        Me.KeyR2C2.TabIndex = 9
        Me.KeyR2C2.Text = "8"
        '
        'KeyR2C1
        '
        Me.KeyR2C1.AllowFocus = False
        Me.KeyR2C1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR2C1.Appearance.Options.UseFont = True
        Me.KeyR2C1.Location = New System.Drawing.Point(4, 70)
        Me.KeyR2C1.Name = "btn_7"
        Me.KeyR2C1.Size = New System.Drawing.Size(113, 63)
        Me.KeyR2C1.StyleController = Me.MainLayout
        Me.KeyR2C1.TabIndex = 8
        Me.KeyR2C1.Text = "7"
        '
        'KeyR1C4
        '
        Me.KeyR1C4.AllowFocus = False
        Me.KeyR1C4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR1C4.Appearance.Options.UseFont = True
        Me.KeyR1C4.Image = CType(resources.GetObject("btn_2.Image"), System.Drawing.Image)
        Me.KeyR1C4.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.KeyR1C4.Location = New System.Drawing.Point(368, 4)
        Me.KeyR1C4.Name = "btn_2"
        Me.KeyR1C4.Size = New System.Drawing.Size(103, 62)
        Me.KeyR1C4.StyleController = Me.MainLayout
        Me.KeyR1C4.TabIndex = 7
        '
        'KeyR1C3
        '
        Me.KeyR1C3.AllowFocus = False
        Me.KeyR1C3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR1C3.Appearance.Options.UseFont = True
        Me.KeyR1C3.Location = New System.Drawing.Point(242, 4)
        Me.KeyR1C3.Name = "btn_5"
        Me.KeyR1C3.Size = New System.Drawing.Size(122, 62)
        Me.KeyR1C3.StyleController = Me.MainLayout
        Me.KeyR1C3.TabIndex = 6
        Me.KeyR1C3.Text = "5"
        '
        'KeyR1C2
        '
        Me.KeyR1C2.AllowFocus = False
        Me.KeyR1C2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR1C2.Appearance.Options.UseFont = True
        Me.KeyR1C2.Location = New System.Drawing.Point(121, 4)
        Me.KeyR1C2.Name = "btn_4"
        Me.KeyR1C2.Size = New System.Drawing.Size(117, 62)
        Me.KeyR1C2.StyleController = Me.MainLayout
        Me.KeyR1C2.TabIndex = 5
        Me.KeyR1C2.Text = "4"
        '
        'KeyR1C1
        '
        Me.KeyR1C1.AllowFocus = False
        Me.KeyR1C1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.KeyR1C1.Appearance.Options.UseFont = True
        Me.KeyR1C1.Location = New System.Drawing.Point(4, 4)
        Me.KeyR1C1.Name = "btn_1_1"
        Me.KeyR1C1.Size = New System.Drawing.Size(113, 62)
        Me.KeyR1C1.StyleController = Me.MainLayout
        Me.KeyR1C1.TabIndex = 4
        Me.KeyR1C1.Text = "1"
        '
        'RootGroup
        '
        Me.RootGroup.CustomizationFormText = "LayoutControlGroup1"
        Me.RootGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.RootGroup.GroupBordersVisible = False
        Me.RootGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.KeyR1C1Item, Me.KeyR1C2Item, Me.KeyR1C3Item, Me.KeyR1C4Item, Me.KeyR2C1Item, Me.KeyR2C2Item, Me.KeyR2C3Item, Me.KeyR3C1Item, Me.KeyR3C2Item, Me.KeyR3C3Item, Me.KeyR2C4Item, Me.KeyR4C1Item, Me.KeyR4C3Item, Me.KeyR4C2Item, Me.KeyR4C4Item})
        Me.RootGroup.Location = New System.Drawing.Point(0, 0)
        Me.RootGroup.Name = "LayoutControlGroup1"
        Me.RootGroup.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.RootGroup.Size = New System.Drawing.Size(475, 271)
        Me.RootGroup.Text = "LayoutControlGroup1"
        Me.RootGroup.TextVisible = False
        '
        'KeyR1C1Item
        '
        Me.KeyR1C1Item.BestFitWeight = 25
        Me.KeyR1C1Item.Control = Me.KeyR1C1
        Me.KeyR1C1Item.CustomizationFormText = "LayoutControlItem_4"
        Me.KeyR1C1Item.Location = New System.Drawing.Point(0, 0)
        Me.KeyR1C1Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR1C1Item.Name = "LayoutControlItem_4"
        Me.KeyR1C1Item.Size = New System.Drawing.Size(117, 66)
        Me.KeyR1C1Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR1C1Item.Text = "LayoutControlItem_4"
        Me.KeyR1C1Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR1C1Item.TextToControlDistance = 0
        Me.KeyR1C1Item.TextVisible = False
        '
        'KeyR1C2Item
        '
        Me.KeyR1C2Item.BestFitWeight = 25
        Me.KeyR1C2Item.Control = Me.KeyR1C2
        Me.KeyR1C2Item.CustomizationFormText = "LayoutControlItem_9"
        Me.KeyR1C2Item.Location = New System.Drawing.Point(117, 0)
        Me.KeyR1C2Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR1C2Item.Name = "LayoutControlItem_9"
        Me.KeyR1C2Item.Size = New System.Drawing.Size(121, 66)
        Me.KeyR1C2Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR1C2Item.Text = "LayoutControlItem_9"
        Me.KeyR1C2Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR1C2Item.TextToControlDistance = 0
        Me.KeyR1C2Item.TextVisible = False
        '
        'KeyR1C3Item
        '
        Me.KeyR1C3Item.BestFitWeight = 25
        Me.KeyR1C3Item.Control = Me.KeyR1C3
        Me.KeyR1C3Item.CustomizationFormText = "LayoutControlItem_8"
        Me.KeyR1C3Item.Location = New System.Drawing.Point(238, 0)
        Me.KeyR1C3Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR1C3Item.Name = "LayoutControlItem_8"
        Me.KeyR1C3Item.Size = New System.Drawing.Size(126, 66)
        Me.KeyR1C3Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR1C3Item.Text = "LayoutControlItem_8"
        Me.KeyR1C3Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR1C3Item.TextToControlDistance = 0
        Me.KeyR1C3Item.TextVisible = False
        '
        'KeyR1C4Item
        '
        Me.KeyR1C4Item.BestFitWeight = 25
        Me.KeyR1C4Item.Control = Me.KeyR1C4
        Me.KeyR1C4Item.CustomizationFormText = "LayoutControlItem_7"
        Me.KeyR1C4Item.Location = New System.Drawing.Point(364, 0)
        Me.KeyR1C4Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR1C4Item.Name = "LayoutControlItem_7"
        Me.KeyR1C4Item.Size = New System.Drawing.Size(107, 66)
        Me.KeyR1C4Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR1C4Item.Text = "LayoutControlItem_7"
        Me.KeyR1C4Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR1C4Item.TextToControlDistance = 0
        Me.KeyR1C4Item.TextVisible = False
        '
        'KeyR2C1Item
        '
        Me.KeyR2C1Item.BestFitWeight = 25
        Me.KeyR2C1Item.Control = Me.KeyR2C1
        Me.KeyR2C1Item.CustomizationFormText = "LayoutControlItem_15"
        Me.KeyR2C1Item.Location = New System.Drawing.Point(0, 66)
        Me.KeyR2C1Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR2C1Item.Name = "LayoutControlItem_15"
        Me.KeyR2C1Item.Size = New System.Drawing.Size(117, 67)
        Me.KeyR2C1Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR2C1Item.Text = "LayoutControlItem_15"
        Me.KeyR2C1Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR2C1Item.TextToControlDistance = 0
        Me.KeyR2C1Item.TextVisible = False
        '
        'KeyR2C2Item
        '
        Me.KeyR2C2Item.BestFitWeight = 25
        Me.KeyR2C2Item.Control = Me.KeyR2C2
        Me.KeyR2C2Item.CustomizationFormText = "LayoutControlItem_3"
        Me.KeyR2C2Item.Location = New System.Drawing.Point(117, 66)
        Me.KeyR2C2Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR2C2Item.Name = "LayoutControlItem_3"
        Me.KeyR2C2Item.Size = New System.Drawing.Size(121, 67)
        Me.KeyR2C2Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR2C2Item.Text = "LayoutControlItem_3"
        Me.KeyR2C2Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR2C2Item.TextToControlDistance = 0
        Me.KeyR2C2Item.TextVisible = False
        '
        'KeyR2C3Item
        '
        Me.KeyR2C3Item.BestFitWeight = 25
        Me.KeyR2C3Item.Control = Me.KeyR2C3
        Me.KeyR2C3Item.CustomizationFormText = "LayoutControlItem_2"
        Me.KeyR2C3Item.Location = New System.Drawing.Point(238, 66)
        Me.KeyR2C3Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR2C3Item.Name = "LayoutControlItem_2"
        Me.KeyR2C3Item.Size = New System.Drawing.Size(126, 67)
        Me.KeyR2C3Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR2C3Item.Text = "LayoutControlItem_2"
        Me.KeyR2C3Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR2C3Item.TextToControlDistance = 0
        Me.KeyR2C3Item.TextVisible = False
        '
        'KeyR3C1Item
        '
        Me.KeyR3C1Item.BestFitWeight = 25
        Me.KeyR3C1Item.Control = Me.KeyR3C1
        Me.KeyR3C1Item.CustomizationFormText = "LayoutControlItem_1"
        Me.KeyR3C1Item.Location = New System.Drawing.Point(0, 133)
        Me.KeyR3C1Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR3C1Item.Name = "LayoutControlItem_1"
        Me.KeyR3C1Item.Size = New System.Drawing.Size(117, 67)
        Me.KeyR3C1Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR3C1Item.Text = "LayoutControlItem_1"
        Me.KeyR3C1Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR3C1Item.TextToControlDistance = 0
        Me.KeyR3C1Item.TextVisible = False
        '
        'KeyR3C2Item
        '
        Me.KeyR3C2Item.BestFitWeight = 25
        Me.KeyR3C2Item.Control = Me.KeyR3C2
        Me.KeyR3C2Item.CustomizationFormText = "LayoutControlItem_13"
        Me.KeyR3C2Item.Location = New System.Drawing.Point(117, 133)
        Me.KeyR3C2Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR3C2Item.Name = "LayoutControlItem_13"
        Me.KeyR3C2Item.Size = New System.Drawing.Size(121, 67)
        Me.KeyR3C2Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR3C2Item.Text = "LayoutControlItem_13"
        Me.KeyR3C2Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR3C2Item.TextToControlDistance = 0
        Me.KeyR3C2Item.TextVisible = False
        '
        'KeyR3C3Item
        '
        Me.KeyR3C3Item.BestFitWeight = 25
        Me.KeyR3C3Item.Control = Me.KeyR3C3
        Me.KeyR3C3Item.CustomizationFormText = "LayoutControlItem_12"
        Me.KeyR3C3Item.Location = New System.Drawing.Point(238, 133)
        Me.KeyR3C3Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR3C3Item.Name = "LayoutControlItem_12"
        Me.KeyR3C3Item.Size = New System.Drawing.Size(126, 67)
        Me.KeyR3C3Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR3C3Item.Text = "LayoutControlItem_12"
        Me.KeyR3C3Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR3C3Item.TextToControlDistance = 0
        Me.KeyR3C3Item.TextVisible = False
        '
        'KeyR2C4Item
        '
        Me.KeyR2C4Item.BestFitWeight = 25
        Me.KeyR2C4Item.Control = Me.KeyR2C4
        Me.KeyR2C4Item.CustomizationFormText = "LayoutControlItem_11"
        Me.KeyR2C4Item.Location = New System.Drawing.Point(364, 66)
        Me.KeyR2C4Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR2C4Item.Name = "LayoutControlItem_11"
        Me.KeyR2C4Item.Size = New System.Drawing.Size(107, 134)
        Me.KeyR2C4Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR2C4Item.Text = "LayoutControlItem_11"
        Me.KeyR2C4Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR2C4Item.TextToControlDistance = 0
        Me.KeyR2C4Item.TextVisible = False
        '
        'KeyR4C1Item
        '
        Me.KeyR4C1Item.BestFitWeight = 25
        Me.KeyR4C1Item.Control = Me.KeyR4C1
        Me.KeyR4C1Item.CustomizationFormText = "LayoutControlItem_10"
        Me.KeyR4C1Item.Location = New System.Drawing.Point(0, 200)
        Me.KeyR4C1Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR4C1Item.Name = "LayoutControlItem_10"
        Me.KeyR4C1Item.Size = New System.Drawing.Size(117, 67)
        Me.KeyR4C1Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR4C1Item.Text = "LayoutControlItem_10"
        Me.KeyR4C1Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR4C1Item.TextToControlDistance = 0
        Me.KeyR4C1Item.TextVisible = False
        '
        'KeyR4C3Item
        '
        Me.KeyR4C3Item.BestFitWeight = 25
        Me.KeyR4C3Item.Control = Me.KeyR4C3
        Me.KeyR4C3Item.CustomizationFormText = "KeyR4C3Item"
        Me.KeyR4C3Item.Location = New System.Drawing.Point(238, 200)
        Me.KeyR4C3Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR4C3Item.Name = "KeyR4C3Item"
        Me.KeyR4C3Item.Size = New System.Drawing.Size(126, 67)
        Me.KeyR4C3Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR4C3Item.Text = "KeyR4C3Item"
        Me.KeyR4C3Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR4C3Item.TextToControlDistance = 0
        Me.KeyR4C3Item.TextVisible = False
        '
        'KeyR4C2Item
        '
        Me.KeyR4C2Item.BestFitWeight = 25
        Me.KeyR4C2Item.Control = Me.KeyR4C2
        Me.KeyR4C2Item.CustomizationFormText = "KeyR4C2Item"
        Me.KeyR4C2Item.Location = New System.Drawing.Point(117, 200)
        Me.KeyR4C2Item.MinSize = New System.Drawing.Size(1, 1)
        Me.KeyR4C2Item.Name = "KeyR4C2Item"
        Me.KeyR4C2Item.Size = New System.Drawing.Size(121, 67)
        Me.KeyR4C2Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR4C2Item.Text = "KeyR4C2Item"
        Me.KeyR4C2Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR4C2Item.TextToControlDistance = 0
        Me.KeyR4C2Item.TextVisible = False
        '
        'KeyR4C4Item
        '
        Me.KeyR4C4Item.BestFitWeight = 25
        Me.KeyR4C4Item.Control = Me.KeyR4C4
        Me.KeyR4C4Item.CustomizationFormText = "LayoutControlItem_14_XXX"
        Me.KeyR4C4Item.Location = New System.Drawing.Point(364, 200)
        Me.KeyR4C4Item.MinSize = New System.Drawing.Size(24, 32)
        Me.KeyR4C4Item.Name = "LayoutControlItem_14_XXX"
        Me.KeyR4C4Item.Size = New System.Drawing.Size(107, 67)
        Me.KeyR4C4Item.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.KeyR4C4Item.Text = "LayoutControlItem_14_XXX"
        Me.KeyR4C4Item.TextSize = New System.Drawing.Size(0, 0)
        Me.KeyR4C4Item.TextToControlDistance = 0
        Me.KeyR4C4Item.TextVisible = False
        '
        'NumericKeypad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "InputPanel"
        Me.Size = New System.Drawing.Size(475, 271)
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR1C1Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR1C2Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR1C3Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR1C4Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR2C1Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR2C2Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR2C3Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR3C1Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR3C2Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR3C3Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR2C4Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR4C1Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR4C3Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR4C2Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KeyR4C4Item, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents KeyR4C2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR4C3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR4C1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR2C4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR3C3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR3C2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR3C1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR2C3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR2C2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR2C1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR1C4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR1C3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR1C2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR1C1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RootGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents KeyR4C4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KeyR1C1Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR1C2Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR1C3Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR1C4Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR2C1Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR2C2Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR2C3Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR3C1Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR3C2Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR3C3Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR2C4Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR4C1Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR4C3Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR4C2Item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KeyR4C4Item As DevExpress.XtraLayout.LayoutControlItem

End Class
