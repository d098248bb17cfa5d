''' <summary>
''' A form that hosts ReportViewer1 and renders the report on load. On the first completed rendering
''' it switches to print layout with percent zoom, once only. When PrintOnly is set before Show, the
''' form hides on load and, once rendering completes, opens the print dialog and then closes, even
''' if that call throws.
''' </summary>
Public Class MReportViewer

    Public PrintOnly As Boolean = False
    Public PrintLayout As Boolean = True
    Public ShowPrint As Boolean = False
    Private Sub MReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.PrintOnly Then Me.Hide()
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As System.Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If Me.PrintLayout Then
            Me.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            Me.PrintLayout = False
        End If

        If Me.PrintOnly Then
            Try
                Me.ReportViewer1.PrintDialog()
                Me.Close()
            Catch
                Me.Close()
            End Try
        End If
    End Sub
End Class
