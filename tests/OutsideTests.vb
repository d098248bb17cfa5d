Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Microsoft.Win32

Public Class OutsideTests

    <Fact>
    Public Sub NoticeComesFromTheVendorSite()
        Dim site As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "site")
        ' Port 0 lets the system pick a free port; LocalEndpoint then gives the one chosen, which
        ' the proxy variable below is built from.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' Serve loops until listener.Stop in the Finally makes the blocked accept throw a
        ' SocketException, which ends the thread quietly; as a background thread it cannot keep
        ' the test process alive.
        Dim server As New Thread(
            Sub()
                Try
                    Global.VendorSite.VendorSite.Serve(listener, site)
                Catch ex As SocketException
                End Try
            End Sub) With {.IsBackground = True}
        server.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://" & listener.LocalEndpoint.ToString())
        ' DefaultWebProxy is set again here and in the Finally so that requests take the proxy
        ' settings as they stand at that point.
        WebRequest.DefaultWebProxy = WebRequest.GetSystemWebProxy()
        Try
            Using window As BuyResidential = NewWindow()
                Assert.True(window.lbads.Visible)
                ' The label must show exactly the text of FreeSoftware.txt from the folder the
                ' server reads.
                Assert.Equal(IO.File.ReadAllText(IO.Path.Combine(site, "FreeSoftware.txt")), window.lbads.Text)
            End Using
        Finally
            Environment.SetEnvironmentVariable("http_proxy", Nothing)
            WebRequest.DefaultWebProxy = WebRequest.GetSystemWebProxy()
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub FirstRunIsRecordedThoughNoBrowserStarts()
        Dim settings = Global.HomeEstimate.My.MySettings.Default
        ' FirstTimeOpen is stored as True before the window opens; Reload then reads the stored
        ' value back, so the check sees what opening wrote.
        settings.FirstTimeOpen = True
        settings.Save()
        Using window As BuyResidential = NewWindow()
            settings.Reload()
            Assert.False(settings.FirstTimeOpen)
            ' Clicking both links must leave the window open.
            window.ToolStripLabel2.PerformClick()
            window.lbads.PerformClick()
            Assert.True(window.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub StartRegistersWhbcDocuments()
        ' With False, DeleteSubKeyTree does not throw when the key is absent, so the checks below
        ' see only what the start writes.
        Registry.ClassesRoot.DeleteSubKeyTree(".whbc", False)
        Registry.ClassesRoot.DeleteSubKeyTree("HomeEstimate.whbc", False)
        ' An empty command line and a window action that does nothing: only the startup work is
        ' checked.
        RunProgram({}, Sub(window)
                       End Sub)
        Using extension As RegistryKey = Registry.ClassesRoot.OpenSubKey(".whbc"),
              document As RegistryKey = Registry.ClassesRoot.OpenSubKey("HomeEstimate.whbc"),
              command As RegistryKey = Registry.ClassesRoot.OpenSubKey("HomeEstimate.whbc\Shell\Open\Command")
            Assert.Equal("HomeEstimate.whbc", extension.GetValue(""))
            Assert.Equal("whbc Document", document.GetValue(""))
            ' The quoted %1 is where the shell puts the path of the document being opened.
            Assert.Equal(Application.ExecutablePath & " ""%1""", command.GetValue(""))
        End Using
    End Sub

End Class
