<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSettings
    Inherits MainForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim TrackBarLabel5 As DevExpress.XtraEditors.Repository.TrackBarLabel = New DevExpress.XtraEditors.Repository.TrackBarLabel()
        Dim TrackBarLabel6 As DevExpress.XtraEditors.Repository.TrackBarLabel = New DevExpress.XtraEditors.Repository.TrackBarLabel()
        Dim TrackBarLabel7 As DevExpress.XtraEditors.Repository.TrackBarLabel = New DevExpress.XtraEditors.Repository.TrackBarLabel()
        Dim TrackBarLabel8 As DevExpress.XtraEditors.Repository.TrackBarLabel = New DevExpress.XtraEditors.Repository.TrackBarLabel()
        Dim TrackBarLabel9 As DevExpress.XtraEditors.Repository.TrackBarLabel = New DevExpress.XtraEditors.Repository.TrackBarLabel()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutTypeRadio = New DevExpress.XtraEditors.RadioGroup()
        Me.SaveButton = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
        Me.TouchScaleTrackBar = New DevExpress.XtraEditors.TrackBarControl()
        Me.FontSizeTrackBar = New DevExpress.XtraEditors.TrackBarControl()
        Me.HeaderLabel = New DevExpress.XtraEditors.LabelControl()
        Me.RootGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.HeaderItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CancelButtonItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SaveButtonItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SpacerItem = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.SettingsGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.FontSizeItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TouchScaleItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutTypeItem = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EditionRadio = New DevExpress.XtraEditors.RadioGroup()
        Me.EditionItem = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.LayoutTypeRadio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TouchScaleTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TouchScaleTrackBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontSizeTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontSizeTrackBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelButtonItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveButtonItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpacerItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettingsGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontSizeItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TouchScaleItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutTypeItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditionRadio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditionItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.EditionRadio)
        Me.MainLayout.Controls.Add(Me.LayoutTypeRadio)
        Me.MainLayout.Controls.Add(Me.SaveButton)
        Me.MainLayout.Controls.Add(Me.CancelButton)
        Me.MainLayout.Controls.Add(Me.TouchScaleTrackBar)
        Me.MainLayout.Controls.Add(Me.FontSizeTrackBar)
        Me.MainLayout.Controls.Add(Me.HeaderLabel)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "LayoutControl1"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(-402, 456, 250, 350)
        Me.MainLayout.Root = Me.RootGroup
        Me.MainLayout.Size = New System.Drawing.Size(690, 353)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'LayoutTypeRadio
        '
        Me.LayoutTypeRadio.Location = New System.Drawing.Point(139, 197)
        Me.LayoutTypeRadio.Name = "rgLayoutGrid"
        Me.LayoutTypeRadio.Properties.Columns = 2
        Me.LayoutTypeRadio.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("standard", "Standard"), New DevExpress.XtraEditors.Controls.RadioGroupItem("bande", "Bande")})
        Me.LayoutTypeRadio.Size = New System.Drawing.Size(539, 34)
        Me.LayoutTypeRadio.StyleController = Me.MainLayout
        Me.LayoutTypeRadio.TabIndex = 19
        '
        'SaveButton
        '
        Me.SaveButton.Image = Global.ImageResources.IconSave
        Me.SaveButton.Location = New System.Drawing.Point(347, 303)
        Me.SaveButton.Name = "btnSalva"
        Me.SaveButton.Size = New System.Drawing.Size(331, 38)
        Me.SaveButton.StyleController = Me.MainLayout
        Me.SaveButton.TabIndex = 18
        Me.SaveButton.Text = "Salva & Chiudi"
        '
        'CancelButton
        '
        Me.CancelButton.Image = Global.ImageResources.Ico_Chiudi
        Me.CancelButton.Location = New System.Drawing.Point(12, 303)
        Me.CancelButton.Name = "btnClose"
        Me.CancelButton.Size = New System.Drawing.Size(331, 38)
        Me.CancelButton.StyleController = Me.MainLayout
        Me.CancelButton.TabIndex = 17
        Me.CancelButton.Text = "Annulla"
        '
        'TouchScaleTrackBar
        '
        Me.TouchScaleTrackBar.EditValue = 2
        Me.TouchScaleTrackBar.Location = New System.Drawing.Point(151, 136)
        Me.TouchScaleTrackBar.Name = "tkbOpacity"
        Me.TouchScaleTrackBar.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.TouchScaleTrackBar.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TouchScaleTrackBar.Properties.LargeChange = 1
        Me.TouchScaleTrackBar.Properties.Minimum = 2
        Me.TouchScaleTrackBar.Properties.ShowValueToolTip = True
        Me.TouchScaleTrackBar.Size = New System.Drawing.Size(515, 45)
        Me.TouchScaleTrackBar.StyleController = Me.MainLayout
        Me.TouchScaleTrackBar.TabIndex = 16
        Me.TouchScaleTrackBar.Value = 2
        '
        'FontSizeTrackBar
        '
        Me.FontSizeTrackBar.EditValue = 10
        Me.FontSizeTrackBar.Location = New System.Drawing.Point(151, 87)
        Me.FontSizeTrackBar.Name = "tkbFont"
        Me.FontSizeTrackBar.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.FontSizeTrackBar.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        TrackBarLabel5.Label = "10 %"
        TrackBarLabel5.Value = 10
        TrackBarLabel6.Label = "12 %"
        TrackBarLabel6.Value = 12
        TrackBarLabel7.Label = "14 %"
        TrackBarLabel7.Value = 14
        TrackBarLabel8.Label = "16 %"
        TrackBarLabel8.Value = 16
        TrackBarLabel9.Label = "18 %"
        TrackBarLabel9.Value = 18
        Me.FontSizeTrackBar.Properties.Labels.AddRange(New DevExpress.XtraEditors.Repository.TrackBarLabel() {TrackBarLabel5, TrackBarLabel6, TrackBarLabel7, TrackBarLabel8, TrackBarLabel9})
        Me.FontSizeTrackBar.Properties.LargeChange = 1
        Me.FontSizeTrackBar.Properties.Maximum = 18
        Me.FontSizeTrackBar.Properties.Minimum = 10
        Me.FontSizeTrackBar.Properties.ShowValueToolTip = True
        Me.FontSizeTrackBar.Size = New System.Drawing.Size(515, 45)
        Me.FontSizeTrackBar.StyleController = Me.MainLayout
        Me.FontSizeTrackBar.TabIndex = 15
        Me.FontSizeTrackBar.Value = 10
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AllowHtmlString = True
        Me.HeaderLabel.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.HeaderLabel.Appearance.BackColor = System.Drawing.Color.DimGray
        Me.HeaderLabel.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.HeaderLabel.Appearance.ForeColor = System.Drawing.Color.White
        Me.HeaderLabel.Appearance.Image = CType(resources.GetObject("LabelControl8.Appearance.Image"), System.Drawing.Image)
        Me.HeaderLabel.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.HeaderLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.HeaderLabel.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.HeaderLabel.IndentBetweenImageAndText = 10
        Me.HeaderLabel.Location = New System.Drawing.Point(12, 12)
        Me.HeaderLabel.MinimumSize = New System.Drawing.Size(0, 40)
        Me.HeaderLabel.Name = "LabelControl8"
        Me.HeaderLabel.ShowLineShadow = False
        Me.HeaderLabel.Size = New System.Drawing.Size(666, 40)
        Me.HeaderLabel.StyleController = Me.MainLayout
        Me.HeaderLabel.TabIndex = 14
        Me.HeaderLabel.Text = "Modifiche Interfaccia"
        '
        'RootGroup
        '
        Me.RootGroup.CustomizationFormText = "LayoutControlGroup1"
        Me.RootGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.RootGroup.GroupBordersVisible = False
        Me.RootGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.HeaderItem, Me.CancelButtonItem, Me.SaveButtonItem, Me.SpacerItem, Me.SettingsGroup, Me.LayoutTypeItem, Me.EditionItem})
        Me.RootGroup.Location = New System.Drawing.Point(0, 0)
        Me.RootGroup.Name = "LayoutControlGroup1"
        Me.RootGroup.Size = New System.Drawing.Size(690, 353)
        Me.RootGroup.Text = "LayoutControlGroup1"
        Me.RootGroup.TextVisible = False
        '
        'HeaderItem
        '
        Me.HeaderItem.Control = Me.HeaderLabel
        Me.HeaderItem.CustomizationFormText = "lciSubTitle"
        Me.HeaderItem.Location = New System.Drawing.Point(0, 0)
        Me.HeaderItem.Name = "lciSubTitle"
        Me.HeaderItem.Size = New System.Drawing.Size(670, 44)
        Me.HeaderItem.Text = "lciSubTitle"
        Me.HeaderItem.TextSize = New System.Drawing.Size(0, 0)
        Me.HeaderItem.TextToControlDistance = 0
        Me.HeaderItem.TextVisible = False
        '
        'CancelButtonItem
        '
        Me.CancelButtonItem.Control = Me.CancelButton
        Me.CancelButtonItem.CustomizationFormText = "LayoutControlItem7"
        Me.CancelButtonItem.Location = New System.Drawing.Point(0, 291)
        Me.CancelButtonItem.Name = "LayoutControlItem7"
        Me.CancelButtonItem.Size = New System.Drawing.Size(335, 42)
        Me.CancelButtonItem.Text = "LayoutControlItem7"
        Me.CancelButtonItem.TextSize = New System.Drawing.Size(0, 0)
        Me.CancelButtonItem.TextToControlDistance = 0
        Me.CancelButtonItem.TextVisible = False
        '
        'SaveButtonItem
        '
        Me.SaveButtonItem.Control = Me.SaveButton
        Me.SaveButtonItem.CustomizationFormText = "LayoutControlItem8"
        Me.SaveButtonItem.Location = New System.Drawing.Point(335, 291)
        Me.SaveButtonItem.Name = "LayoutControlItem8"
        Me.SaveButtonItem.Size = New System.Drawing.Size(335, 42)
        Me.SaveButtonItem.Text = "LayoutControlItem8"
        Me.SaveButtonItem.TextSize = New System.Drawing.Size(0, 0)
        Me.SaveButtonItem.TextToControlDistance = 0
        Me.SaveButtonItem.TextVisible = False
        '
        'SpacerItem
        '
        Me.SpacerItem.AllowHotTrack = False
        Me.SpacerItem.CustomizationFormText = "EmptySpaceItem2"
        Me.SpacerItem.Location = New System.Drawing.Point(0, 257)
        Me.SpacerItem.Name = "EmptySpaceItem2"
        Me.SpacerItem.Size = New System.Drawing.Size(670, 34)
        Me.SpacerItem.Text = "EmptySpaceItem2"
        Me.SpacerItem.TextSize = New System.Drawing.Size(0, 0)
        '
        'SettingsGroup
        '
        Me.SettingsGroup.CustomizationFormText = "Aspetto"
        Me.SettingsGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.FontSizeItem, Me.TouchScaleItem})
        Me.SettingsGroup.Location = New System.Drawing.Point(0, 44)
        Me.SettingsGroup.Name = "LayoutControlGroup2"
        Me.SettingsGroup.Size = New System.Drawing.Size(670, 141)
        Me.SettingsGroup.Text = "Aspetto"
        '
        'FontSizeItem
        '
        Me.FontSizeItem.Control = Me.FontSizeTrackBar
        Me.FontSizeItem.CustomizationFormText = "Dimensione Font"
        Me.FontSizeItem.Location = New System.Drawing.Point(0, 0)
        Me.FontSizeItem.Name = "LayoutControlItem1"
        Me.FontSizeItem.Size = New System.Drawing.Size(646, 49)
        Me.FontSizeItem.Text = "Dimensione Font"
        Me.FontSizeItem.TextSize = New System.Drawing.Size(124, 13)
        '
        'TouchScaleItem
        '
        Me.TouchScaleItem.Control = Me.TouchScaleTrackBar
        Me.TouchScaleItem.CustomizationFormText = "Opacità"
        Me.TouchScaleItem.Location = New System.Drawing.Point(0, 49)
        Me.TouchScaleItem.Name = "LayoutControlItem2"
        Me.TouchScaleItem.Size = New System.Drawing.Size(646, 49)
        Me.TouchScaleItem.Text = "Opacità"
        Me.TouchScaleItem.TextSize = New System.Drawing.Size(124, 13)
        '
        'LayoutTypeItem
        '
        Me.LayoutTypeItem.Control = Me.LayoutTypeRadio
        Me.LayoutTypeItem.CustomizationFormText = "Layout Griglia *"
        Me.LayoutTypeItem.Location = New System.Drawing.Point(0, 185)
        Me.LayoutTypeItem.Name = "LayoutControlItem3"
        Me.LayoutTypeItem.Size = New System.Drawing.Size(670, 38)
        Me.LayoutTypeItem.Text = "Layout Griglia *"
        Me.LayoutTypeItem.TextSize = New System.Drawing.Size(124, 13)
        '
        'EditionRadio
        '
        Me.EditionRadio.EditValue = "hide"
        Me.EditionRadio.Location = New System.Drawing.Point(139, 235)
        Me.EditionRadio.Name = "rgLayoutLettura"
        Me.EditionRadio.Properties.Columns = 2
        Me.EditionRadio.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("hide", "Standard"), New DevExpress.XtraEditors.Controls.RadioGroupItem("display", "Ottimizzato")})
        Me.EditionRadio.Size = New System.Drawing.Size(539, 30)
        Me.EditionRadio.StyleController = Me.MainLayout
        Me.EditionRadio.TabIndex = 20
        '
        'EditionItem
        '
        Me.EditionItem.Control = Me.EditionRadio
        Me.EditionItem.CustomizationFormText = "Tipo Layout Lettura *"
        Me.EditionItem.Location = New System.Drawing.Point(0, 223)
        Me.EditionItem.Name = "LayoutControlItem4"
        Me.EditionItem.Size = New System.Drawing.Size(670, 34)
        Me.EditionItem.Text = "Tipo Layout Lettura *"
        Me.EditionItem.TextSize = New System.Drawing.Size(124, 13)
        '
        'frmSettings
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 353)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "frmSettings"
        Me.Text = "Modifiche Interfaccia"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.LayoutTypeRadio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TouchScaleTrackBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TouchScaleTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontSizeTrackBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontSizeTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelButtonItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveButtonItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpacerItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettingsGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontSizeItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TouchScaleItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutTypeItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditionRadio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditionItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents RootGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents FontSizeTrackBar As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents TouchScaleTrackBar As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents HeaderLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents HeaderItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TouchScaleItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FontSizeItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutTypeRadio As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents SaveButton As DevExpress.XtraEditors.SimpleButton
    Friend Shadows WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelButtonItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SaveButtonItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SpacerItem As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents SettingsGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutTypeItem As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EditionRadio As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents EditionItem As DevExpress.XtraLayout.LayoutControlItem
End Class
