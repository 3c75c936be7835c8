<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaitForm1
    Inherits DevExpress.XtraWaitForm.WaitForm
    Private components As System.ComponentModel.IContainer
  Private WithEvents ProgressPanel1 As DevExpress.XtraWaitForm.ProgressPanel
  Private WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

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
    Me.ProgressPanel1 = New DevExpress.XtraWaitForm.ProgressPanel()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'ProgressPanel1
    '
    Me.ProgressPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.ProgressPanel1.Appearance.Options.UseBackColor = True
    Me.ProgressPanel1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 12.0!)
    Me.ProgressPanel1.AppearanceCaption.Options.UseFont = True
    Me.ProgressPanel1.AppearanceDescription.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.ProgressPanel1.AppearanceDescription.Options.UseFont = True
    Me.ProgressPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ProgressPanel1.ImageHorzOffset = 20
    Me.ProgressPanel1.Location = New System.Drawing.Point(0, 17)
    Me.ProgressPanel1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
    Me.ProgressPanel1.Name = "ProgressPanel1"
    Me.ProgressPanel1.Size = New System.Drawing.Size(350, 65)
    Me.ProgressPanel1.TabIndex = 0
    Me.ProgressPanel1.Text = "ProgressPanel1"
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.AutoSize = True
    Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.ProgressPanel1, 0, 0)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(0, 14, 0, 14)
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(350, 99)
    Me.TableLayoutPanel1.TabIndex = 1
    '
    'WaitForm1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoSize = True
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.ClientSize = New System.Drawing.Size(350, 99)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.DoubleBuffered = True
    Me.Name = "WaitForm1"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "InventarioFacile"
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
