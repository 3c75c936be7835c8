' Activates a license from the serial typed into the form. The Activate button builds a license
' client from the product id and extracted library path, loads the serial as a manual activation,
' then activates it. Three specific exception types become user messages.
Imports DevExpress.XtraEditors

Public Class frmAttivaLicenza

	Private Sub ActivateButton_Click(sender As Object, e As EventArgs) Handles ActivateButton.Click
		' Blank or whitespace-only input stops here, before any license client is created.
		If String.IsNullOrWhiteSpace(CStr(LicenseKeyEdit.EditValue)) Then
			MessageBox.Show("Inserisci il numero seriale ricevuto via email da Alfa Software.", "Verifica", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		End If

		Try
			Dim dlf = New LicenseClient(NativeLibraryLoader.GetProductId(), NativeLibraryLoader.GetExtractedPath())
			dlf.LoadSerial(CStr(LicenseKeyEdit.EditValue), ActivationType.Manual)
			dlf.Activate(Nothing)

			XtraMessageBox.Show("Licenza attivata correttamente.", "Attiva Licenza", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Catch ex As DisplaySettings
			XtraMessageBox.Show("Numero seriale contraffatto o corrotto.", "Verifica", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch ex As ModuleL
			XtraMessageBox.Show("Il seriale indicato è scaduto.", "Verifica", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch ex As ModuleY
			XtraMessageBox.Show("Il seriale indicato non è supportato da questa versione di Alfa Gestionale.", "Verifica", MessageBoxButtons.OK, MessageBoxIcon.Error)
		Catch ex As Exception
			' Any other failure goes to the shared error handler. The raw message is also shown
			' only when legacy mode is enabled.
			Dim errHandler = New clsErrorHandler("frmAttivaLicenza, cmdSave_Click.", ex)
			errHandler.handleError(True)
			If ConfigValues.IsLegacyModeEnabled() Then
				XtraMessageBox.Show(ex.Message)
			End If
		End Try
	End Sub

	Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
	End Sub
End Class
