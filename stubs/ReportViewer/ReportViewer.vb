' Stand-in for the Report Viewer control (Microsoft.Reporting.WinForms), a renderer that no registry
' here serves. It shows the report as plain text: each parameter's prompt and value, then the rows
' of the report's data set. PrintDialog stands in for the printer and writes that text to standard
' output.
Public Class ReportViewer
    Inherits UserControl

    Private ReadOnly m_LocalReport As New LocalReport()
    Private ReadOnly m_Page As New TextBox()

    Public Event RenderingComplete As EventHandler(Of RenderingCompleteEventArgs)

    Public Property ZoomMode() As ZoomMode = ZoomMode.FullPage

    Public Sub New()
        m_Page.Multiline = True
        m_Page.ReadOnly = True
        m_Page.ScrollBars = ScrollBars.Both
        m_Page.WordWrap = False
        m_Page.Dock = DockStyle.Fill
        m_Page.Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 9.0!)
        Controls.Add(m_Page)
    End Sub

    Public ReadOnly Property LocalReport() As LocalReport
        Get
            Return m_LocalReport
        End Get
    End Property

    Public Sub RefreshReport()
        m_Page.Text = m_LocalReport.Render().Replace(vbLf, vbCrLf)
        ' The real control renders in the background and reports completion later on the UI thread,
        ' unless it has been closed by then.
        BeginInvoke(New MethodInvoker(Sub() If Not IsDisposed Then RaiseEvent RenderingComplete(Me, New RenderingCompleteEventArgs())))
    End Sub

    Public Sub SetDisplayMode(ByVal mode As DisplayMode)
        RefreshReport()
    End Sub

    Public Function PrintDialog() As DialogResult
        Console.Out.Write(m_Page.Text)
        Console.Out.Flush()
        Return DialogResult.OK
    End Function
End Class

Public Class RenderingCompleteEventArgs
    Inherits EventArgs
End Class

Public Enum DisplayMode
    Normal
    PrintLayout
End Enum

Public Enum ZoomMode
    FullPage
    PageWidth
    Percent
End Enum

Public Class ReportDataSource
    Public Property Name() As String
    Public Property Value() As Object
End Class

Public Class ReportParameter
    Public Sub New(ByVal name As String, ByVal value As String)
        Me.Name = name
        Me.Value = value
    End Sub

    Public Property Name() As String
    Public Property Value() As String
End Class
