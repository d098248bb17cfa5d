Namespace My

    Partial Friend Class MyApplication

        ' At each start the program registers its .whbc documents, to be opened with it.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ModRegister.CreateFileAssociation(".whbc", "HomeEstimate.whbc", "whbc Document", System.Windows.Forms.Application.ExecutablePath)
        End Sub

    End Class

End Namespace
