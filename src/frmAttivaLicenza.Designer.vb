<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttivaLicenza
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttivaLicenza))
		Me.ActivateButton = New DevExpress.XtraEditors.SimpleButton()
		Me.LayoutControl = New DevExpress.XtraLayout.LayoutControl()
		Me.CancelButton = New DevExpress.XtraEditors.SimpleButton()
		Me.TitleLabel = New DevExpress.XtraEditors.LabelControl()
		Me.LicenseKeyEdit = New DevExpress.XtraEditors.TextEdit()
		Me.NoteLabel = New DevExpress.XtraEditors.LabelControl()
		Me.KeyHintLabel = New DevExpress.XtraEditors.LabelControl()
		Me.RootGroup = New DevExpress.XtraLayout.LayoutControlGroup()
		Me.TitleLabelItem = New DevExpress.XtraLayout.LayoutControlItem()
		Me.KeyHintItem = New DevExpress.XtraLayout.LayoutControlItem()
		Me.NoteItem = New DevExpress.XtraLayout.LayoutControlItem()
		Me.LicenseKeyItem = New DevExpress.XtraLayout.LayoutControlItem()
		Me.ActivateItem = New DevExpress.XtraLayout.LayoutControlItem()
		Me.CancelItem = New DevExpress.XtraLayout.LayoutControlItem()
		Me.SpacerItem = New DevExpress.XtraLayout.EmptySpaceItem()
		Me.BottomSpacerItem = New DevExpress.XtraLayout.EmptySpaceItem()
		CType(Me.LayoutControl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.LayoutControl.SuspendLayout()
		CType(Me.LicenseKeyEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TitleLabelItem, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.KeyHintItem, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NoteItem, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LicenseKeyItem, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ActivateItem, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CancelItem, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SpacerItem, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.BottomSpacerItem, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ActivateButton
		'
		Me.ActivateButton.Image = Global.ImageResources.ok
		Me.ActivateButton.Location = New System.Drawing.Point(287, 301)
		Me.ActivateButton.Name = "cmdSave"
		Me.ActivateButton.Size = New System.Drawing.Size(273, 38)
		Me.ActivateButton.StyleController = Me.LayoutControl
		Me.ActivateButton.TabIndex = 0
		Me.ActivateButton.Text = "Aggiorna Licenza"
		'
		'LayoutControl
		'
		Me.LayoutControl.Controls.Add(Me.CancelButton)
		Me.LayoutControl.Controls.Add(Me.TitleLabel)
		Me.LayoutControl.Controls.Add(Me.LicenseKeyEdit)
		Me.LayoutControl.Controls.Add(Me.ActivateButton)
		Me.LayoutControl.Controls.Add(Me.NoteLabel)
		Me.LayoutControl.Controls.Add(Me.KeyHintLabel)
		Me.LayoutControl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LayoutControl.Location = New System.Drawing.Point(0, 0)
		Me.LayoutControl.Name = "LayoutControl1"
		Me.LayoutControl.Root = Me.RootGroup
		Me.LayoutControl.Size = New System.Drawing.Size(572, 351)
		Me.LayoutControl.TabIndex = 7
		Me.LayoutControl.Text = "LayoutControl1"
		'
		'CancelButton
		'
		Me.CancelButton.Image = Global.ImageResources.cross
		Me.CancelButton.Location = New System.Drawing.Point(12, 301)
		Me.CancelButton.Name = "cmdAnnulla"
		Me.CancelButton.Size = New System.Drawing.Size(271, 38)
		Me.CancelButton.StyleController = Me.LayoutControl
		Me.CancelButton.TabIndex = 1
		Me.CancelButton.Text = "Annulla"
		'
		'TitleLabel
		'
		Me.TitleLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
		Me.TitleLabel.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
		Me.TitleLabel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.TitleLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
		Me.TitleLabel.LineVisible = True
		Me.TitleLabel.Location = New System.Drawing.Point(12, 12)
		Me.TitleLabel.Name = "LabelControl4"
		Me.TitleLabel.Size = New System.Drawing.Size(548, 57)
		Me.TitleLabel.StyleController = Me.LayoutControl
		Me.TitleLabel.TabIndex = 4
		Me.TitleLabel.Text = resources.GetString("LabelControl4.Text")
		'
		'LicenseKeyEdit
		'
		Me.LicenseKeyEdit.Location = New System.Drawing.Point(12, 157)
		Me.LicenseKeyEdit.Name = "txtNumeroSeriale"
		Me.LicenseKeyEdit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
		Me.LicenseKeyEdit.Properties.Appearance.Options.UseFont = True
		Me.LicenseKeyEdit.Size = New System.Drawing.Size(548, 26)
		Me.LicenseKeyEdit.StyleController = Me.LayoutControl
		Me.LicenseKeyEdit.TabIndex = 3
		'
		'NoteLabel
		'
		Me.NoteLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
		Me.NoteLabel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.NoteLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
		Me.NoteLabel.LineVisible = True
		Me.NoteLabel.Location = New System.Drawing.Point(12, 134)
		Me.NoteLabel.Name = "LabelControl3"
		Me.NoteLabel.Size = New System.Drawing.Size(548, 19)
		Me.NoteLabel.StyleController = Me.LayoutControl
		Me.NoteLabel.TabIndex = 6
		Me.NoteLabel.Text = "Codice Seriale"
		'
		'KeyHintLabel
		'
		Me.KeyHintLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
		Me.KeyHintLabel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.KeyHintLabel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
		Me.KeyHintLabel.Location = New System.Drawing.Point(12, 73)
		Me.KeyHintLabel.Name = "LabelControl2"
		Me.KeyHintLabel.Size = New System.Drawing.Size(548, 19)
		Me.KeyHintLabel.StyleController = Me.LayoutControl
		Me.KeyHintLabel.TabIndex = 5
		Me.KeyHintLabel.Text = "La licenza è scaduta. Inserire un nuovo codice seriale:"
		'
		'RootGroup
		'
		Me.RootGroup.CustomizationFormText = "LayoutControlGroup1"
		Me.RootGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
		Me.RootGroup.GroupBordersVisible = False
		Me.RootGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TitleLabelItem, Me.KeyHintItem, Me.NoteItem, Me.LicenseKeyItem, Me.ActivateItem, Me.CancelItem, Me.SpacerItem, Me.BottomSpacerItem})
		Me.RootGroup.Location = New System.Drawing.Point(0, 0)
		Me.RootGroup.Name = "LayoutControlGroup1"
		Me.RootGroup.Size = New System.Drawing.Size(572, 351)
		Me.RootGroup.Text = "LayoutControlGroup1"
		Me.RootGroup.TextVisible = False
		'
		'TitleLabelItem
		'
		Me.TitleLabelItem.Control = Me.TitleLabel
		Me.TitleLabelItem.CustomizationFormText = "LayoutControlItem4"
		Me.TitleLabelItem.Location = New System.Drawing.Point(0, 0)
		Me.TitleLabelItem.Name = "LayoutControlItem4"
		Me.TitleLabelItem.Size = New System.Drawing.Size(552, 61)
		Me.TitleLabelItem.Text = "LayoutControlItem4"
		Me.TitleLabelItem.TextSize = New System.Drawing.Size(0, 0)
		Me.TitleLabelItem.TextToControlDistance = 0
		Me.TitleLabelItem.TextVisible = False
		'
		'KeyHintItem
		'
		Me.KeyHintItem.Control = Me.KeyHintLabel
		Me.KeyHintItem.CustomizationFormText = "LayoutControlItem6"
		Me.KeyHintItem.Location = New System.Drawing.Point(0, 61)
		Me.KeyHintItem.Name = "LayoutControlItem6"
		Me.KeyHintItem.Size = New System.Drawing.Size(552, 23)
		Me.KeyHintItem.Text = "LayoutControlItem6"
		Me.KeyHintItem.TextSize = New System.Drawing.Size(0, 0)
		Me.KeyHintItem.TextToControlDistance = 0
		Me.KeyHintItem.TextVisible = False
		'
		'NoteItem
		'
		Me.NoteItem.Control = Me.NoteLabel
		Me.NoteItem.CustomizationFormText = "LayoutControlItem1"
		Me.NoteItem.Location = New System.Drawing.Point(0, 122)
		Me.NoteItem.Name = "LayoutControlItem1"
		Me.NoteItem.Size = New System.Drawing.Size(552, 23)
		Me.NoteItem.Text = "LayoutControlItem1"
		Me.NoteItem.TextSize = New System.Drawing.Size(0, 0)
		Me.NoteItem.TextToControlDistance = 0
		Me.NoteItem.TextVisible = False
		'
		'LicenseKeyItem
		'
		Me.LicenseKeyItem.Control = Me.LicenseKeyEdit
		Me.LicenseKeyItem.CustomizationFormText = "LayoutControlItem3"
		Me.LicenseKeyItem.Location = New System.Drawing.Point(0, 145)
		Me.LicenseKeyItem.Name = "LayoutControlItem3"
		Me.LicenseKeyItem.Size = New System.Drawing.Size(552, 30)
		Me.LicenseKeyItem.Text = "LayoutControlItem3"
		Me.LicenseKeyItem.TextSize = New System.Drawing.Size(0, 0)
		Me.LicenseKeyItem.TextToControlDistance = 0
		Me.LicenseKeyItem.TextVisible = False
		'
		'ActivateItem
		'
		Me.ActivateItem.Control = Me.ActivateButton
		Me.ActivateItem.CustomizationFormText = "LayoutControlItem4"
		Me.ActivateItem.Location = New System.Drawing.Point(275, 289)
		Me.ActivateItem.Name = "LayoutControlItem4"
		Me.ActivateItem.Size = New System.Drawing.Size(277, 42)
		Me.ActivateItem.Text = "LayoutControlItem4"
		Me.ActivateItem.TextSize = New System.Drawing.Size(0, 0)
		Me.ActivateItem.TextToControlDistance = 0
		Me.ActivateItem.TextVisible = False
		'
		'CancelItem
		'
		Me.CancelItem.Control = Me.CancelButton
		Me.CancelItem.CustomizationFormText = "LayoutControlItem5"
		Me.CancelItem.Location = New System.Drawing.Point(0, 289)
		Me.CancelItem.Name = "LayoutControlItem5"
		Me.CancelItem.Size = New System.Drawing.Size(275, 42)
		Me.CancelItem.Text = "LayoutControlItem5"
		Me.CancelItem.TextSize = New System.Drawing.Size(0, 0)
		Me.CancelItem.TextToControlDistance = 0
		Me.CancelItem.TextVisible = False
		'
		'SpacerItem
		'
		Me.SpacerItem.AllowHotTrack = False
		Me.SpacerItem.CustomizationFormText = "EmptySpaceItem1"
		Me.SpacerItem.Location = New System.Drawing.Point(0, 84)
		Me.SpacerItem.MinSize = New System.Drawing.Size(104, 24)
		Me.SpacerItem.Name = "EmptySpaceItem1"
		Me.SpacerItem.Size = New System.Drawing.Size(552, 38)
		Me.SpacerItem.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
		Me.SpacerItem.Text = "EmptySpaceItem1"
		Me.SpacerItem.TextSize = New System.Drawing.Size(0, 0)
		'
		'BottomSpacerItem
		'
		Me.BottomSpacerItem.AllowHotTrack = False
		Me.BottomSpacerItem.CustomizationFormText = "EmptySpaceItem3"
		Me.BottomSpacerItem.Location = New System.Drawing.Point(0, 175)
		Me.BottomSpacerItem.Name = "EmptySpaceItem3"
		Me.BottomSpacerItem.Size = New System.Drawing.Size(552, 114)
		Me.BottomSpacerItem.Text = "EmptySpaceItem3"
		Me.BottomSpacerItem.TextSize = New System.Drawing.Size(0, 0)
		'
		'frmAttivaLicenza
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(572, 351)
		Me.Controls.Add(Me.LayoutControl)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmAttivaLicenza"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Attiva Licenza"
		CType(Me.LayoutControl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.LayoutControl.ResumeLayout(False)
		CType(Me.LicenseKeyEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RootGroup, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TitleLabelItem, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KeyHintItem, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NoteItem, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LicenseKeyItem, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ActivateItem, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CancelItem, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SpacerItem, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.BottomSpacerItem, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents ActivateButton As DevExpress.XtraEditors.SimpleButton
	Friend Shadows WithEvents CancelButton As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents LicenseKeyEdit As DevExpress.XtraEditors.TextEdit
	Friend WithEvents TitleLabel As DevExpress.XtraEditors.LabelControl
	Friend WithEvents NoteLabel As DevExpress.XtraEditors.LabelControl
	Friend WithEvents KeyHintLabel As DevExpress.XtraEditors.LabelControl
	Friend WithEvents LayoutControl As DevExpress.XtraLayout.LayoutControl
	Friend WithEvents RootGroup As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents TitleLabelItem As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents NoteItem As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents LicenseKeyItem As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents ActivateItem As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents CancelItem As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents KeyHintItem As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents SpacerItem As DevExpress.XtraLayout.EmptySpaceItem
	Friend WithEvents BottomSpacerItem As DevExpress.XtraLayout.EmptySpaceItem
End Class
