''' <summary>
''' Fills the editors with font size, touch scale, layout type and edition when the form loads, and
''' writes them back to ConfigValues and frmLetture only when Save is clicked; Cancel closes without
''' writing anything.
''' </summary>
Public Class frmSettings

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call GetSettingsInterfaccia()
        LayoutTypeRadio.EditValue = frmLetture.tipoLayout
        EditionRadio.EditValue = ConfigValues.GetEdition()
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        SetSettingsInterfaccia()
        frmLetture.tipoLayout = CStr(LayoutTypeRadio.EditValue)
        ConfigValues.SetEdition(CStr(EditionRadio.EditValue))
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
    Private Sub GetSettingsInterfaccia()
        FontSizeTrackBar.EditValue = ConfigValues.GetFontSize()
        ' The track bar shows the stored touch scale doubled, so a stored 1.5 appears as 3.
        TouchScaleTrackBar.EditValue = ConfigValues.GetTouchScale() * 2
    End Sub

    Private Sub SetSettingsInterfaccia()
        ConfigValues.SetFontSize(CInt(FontSizeTrackBar.EditValue))
        ConfigValues.SetTouchScale(CDec(TouchScaleTrackBar.EditValue))
    End Sub

End Class
