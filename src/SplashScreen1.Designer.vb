<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen1
    Inherits DevExpress.XtraSplashScreen.SplashScreen
    Private components As System.ComponentModel.IContainer
  Friend WithEvents LogoPicture As DevExpress.XtraEditors.PictureEdit
  Private WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
  Private WithEvents lblCopyright As DevExpress.XtraEditors.LabelControl
  Private WithEvents lastUpdate As DevExpress.XtraEditors.MarqueeProgressBarControl
  Private WithEvents logoDental As DevExpress.XtraEditors.PictureEdit

  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'NOTE: The following procedure is required by the Window Form Designer
  'It can be modified using the Window Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
    Me.lblCopyright = New DevExpress.XtraEditors.LabelControl()
    Me.lastUpdate = New DevExpress.XtraEditors.MarqueeProgressBarControl()
    Me.LogoPicture = New DevExpress.XtraEditors.PictureEdit()
    Me.logoDental = New DevExpress.XtraEditors.PictureEdit()
    CType(Me.lastUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LogoPicture.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.logoDental.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblTitle
    '
    Me.lblTitle.Location = New System.Drawing.Point(12, 343)
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Size = New System.Drawing.Size(50, 13)
    Me.lblTitle.TabIndex = 12
    Me.lblTitle.Text = "lblTitle"
    '
    'lblCopyright
    '
    Me.lblCopyright.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.lblCopyright.Location = New System.Drawing.Point(12, 423)
    Me.lblCopyright.Name = "lblCopyright"
    Me.lblCopyright.Size = New System.Drawing.Size(162, 13)
    Me.lblCopyright.TabIndex = 11
    Me.lblCopyright.Text = "Ultimo aggiornamento"
    '
    'lastUpdate
    '
    Me.lastUpdate.EditValue = 0
    Me.lastUpdate.Location = New System.Drawing.Point(12, 372)
    Me.lastUpdate.Name = "lastUpdate"
    Me.lastUpdate.Size = New System.Drawing.Size(731, 12)
    Me.lastUpdate.TabIndex = 10
    '
    'LogoPicture
    '
    Me.LogoPicture.EditValue = ImageResources.buttFondo
    Me.LogoPicture.Location = New System.Drawing.Point(643, 403)
    Me.LogoPicture.Name = "PictureEdit1"
    Me.LogoPicture.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.LogoPicture.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
    Me.LogoPicture.Size = New System.Drawing.Size(100, 33)
    Me.LogoPicture.TabIndex = 15
    '
    'logoDental
    '
    Me.logoDental.Cursor = System.Windows.Forms.Cursors.Default
    Me.logoDental.EditValue = ImageResources.lastUpdate
    Me.logoDental.Location = New System.Drawing.Point(12, 12)
    Me.logoDental.Name = "logoDental"
    Me.logoDental.Properties.AllowFocused = False
    Me.logoDental.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.logoDental.Properties.Appearance.Options.UseBackColor = True
    Me.logoDental.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.logoDental.Properties.ShowMenu = False
    Me.logoDental.Size = New System.Drawing.Size(731, 325)
    Me.logoDental.TabIndex = 14
    '
    'SplashScreen1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(755, 457)
    Me.Controls.Add(Me.LogoPicture)
    Me.Controls.Add(Me.logoDental)
    Me.Controls.Add(Me.lblTitle)
    Me.Controls.Add(Me.lblCopyright)
    Me.Controls.Add(Me.lastUpdate)
    Me.Name = "SplashScreen1"
    Me.Text = "InventarioFacile"
    CType(Me.lastUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LogoPicture.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.logoDental.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
