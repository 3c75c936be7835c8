' Dialog that asks the user for an export file path and closes with OK only once that path is
' acceptable. The browse button offers a CSV or an .eio file depending on the edition. The export
' button rejects a blank name, asks before overwriting an existing file and reports errors raised
' while checking the path. The fileName property reads and writes the same editor value that both
' handlers use.
Imports System.Windows.Forms
Imports System.IO
Imports DevExpress.XtraEditors

Public Class frmOpzioniEsportazione
    Inherits MainForm

    Sub New()
        InitializeComponent()
    End Sub

    Public Property fileName As String
        Get
            ' Returns whatever text the editor holds, including a path typed by hand instead of
            ' picked through the browse dialog.
            Return ButtonEditFileName.EditValue.ToString
        End Get
        Set(value As String)
            ButtonEditFileName.EditValue = value
        End Set
    End Property


    Private Sub ButtonEdtFileName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEditFileName.ButtonClick
        Using sfdFileName As New System.Windows.Forms.SaveFileDialog()

            ' The folder must exist, but the file need not, since it is usually new; AddExtension
            ' appends DefaultExt when the user types a name without one.
            sfdFileName.CheckPathExists = True
            sfdFileName.CheckFileExists = False
            sfdFileName.AddExtension = True

            ' The GestioneMagazzino edition exports CSV; every other edition uses the .eio format.
            If ConfigValues.GetEdition() = enuInvFacileVersion.GestioneMagazzino Then

                sfdFileName.DefaultExt = "csv"
                sfdFileName.Filter = "file CSV (*.csv)|*.csv"

            Else

                sfdFileName.DefaultExt = "eio"
                sfdFileName.Filter = "file di export inventario facile (*.eio)|*.eio"

            End If

            ' Only a confirmed choice replaces the editor value, so cancelling keeps the previous
            ' path.
            If sfdFileName.ShowDialog(Me) = DialogResult.OK Then

                ButtonEditFileName.EditValue = sfdFileName.FileName

            End If

        End Using


    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click

        ' Empty or blank-only names are refused before any file check.
        If String.IsNullOrWhiteSpace(ButtonEditFileName.EditValue) Then


            XtraMessageBox.Show("Specificare un nome per il file che verrà creato.",
                              "Attenzione",
                              MessageBoxButtons.OK,
                              MessageBoxIcon.Warning)

            Exit Sub

        End If

        ' Any exception raised while checking the path is reported as an invalid file name, and
        ' the form stays open.
        Try 'Controllo se il file esiste già
        'Se il file esiste già chiedo la conferma di sovrascrittura
        If System.IO.File.Exists(ButtonEditFileName.EditValue) Then


            If XtraMessageBox.Show("Il file esiste già. Lo sovrascrivo?" & vbCrLf & vbCrLf _
                                  & "Nota: si consiglia sempre di eseguire un backup del file prima della sua sovrascrittura.",
                                  "Attenzione",
                                  MessageBoxButtons.YesNo,
                                  MessageBoxIcon.Question) = DialogResult.No Then
                ' Answering No returns without setting DialogResult, so the user can pick another
                ' name.
                Exit Sub
            End If
        End If

        Catch

            XtraMessageBox.Show("Il nome del file specificato non è valido." _
                                & vbCrLf _
                                & "Verificare il nome del file" _
                                & vbCrLf & vbCrLf _
                                & "Nota:" _
                                & vbCrLf _
                                & "Alcuni caratteri non saranno consentiti se usati nel nome del file." _
                                & vbCrLf _
                                & "Il carattere < è il più comune dei caratteri consentiti.",
                                "Attenzione",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
            Exit Sub
        End Try

        ' Reached only after every check passes, and signals OK to the code that opened the form.
        DialogResult = DialogResult.OK

    End Sub

End Class
