' Stand-in for the error report component (outside code that can't be had): shows the report
' in a box and hands back the box's answer.
Imports System.Drawing

Namespace norreMexErrorHandler

    Public Class clsErrorHandler

        Private ReadOnly m_source As String
        Private ReadOnly m_exception As Exception
        Private ReadOnly m_message As String

        ''' <summary>Extra text added to the report.</summary>
        Public Property Log As String

        Public Sub New(ByVal source As String, ByVal ex As Exception, Optional ByVal message As String = Nothing)
            m_source = source
            m_exception = ex
            m_message = message
        End Sub

        ''' <summary>The report's text: source, message, log and exception.</summary>
        Private ReadOnly Property Report As String
            Get
                Dim lines As New List(Of String) From {m_source}
                If Not String.IsNullOrEmpty(m_message) Then lines.Add(m_message)
                If Not String.IsNullOrEmpty(Log) Then lines.Add(Log)
                If m_exception IsNot Nothing Then lines.Add(m_exception.ToString())
                Return String.Join(Environment.NewLine, lines)
            End Get
        End Property

        ''' <summary>Shows the report box; Abort asks to end the program, Ignore to go on.</summary>
        Public Function handleError(ByVal reuseForm As Boolean) As DialogResult
            Using box As New ErrorReportForm(Report)
                Return box.ShowDialog()
            End Using
        End Function

    End Class

    ''' <summary>The report box.</summary>
    Public Class ErrorReportForm
        Inherits Form

        Public Sub New(ByVal report As String)
            Text = "Errore"
            ClientSize = New Size(560, 320)
            StartPosition = FormStartPosition.CenterScreen
            Dim reportBox As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
                                               .Dock = DockStyle.Fill, .Text = report, .Name = "reportBox"}
            Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
            buttons.Controls.Add(New Button With {.Text = "Ignore", .DialogResult = DialogResult.Ignore})
            buttons.Controls.Add(New Button With {.Text = "Abort", .DialogResult = DialogResult.Abort})
            Controls.Add(reportBox)
            Controls.Add(buttons)
        End Sub

    End Class

End Namespace
