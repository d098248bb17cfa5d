Imports Microsoft.Win32
Imports System.IO
Module ModRegister
    Declare Sub SHChangeNotify Lib "shell32.dll" (ByVal wEventId As Int32, ByVal uFlags As Int32, ByVal dwItem1 As Int32, ByVal dwItem2 As Int32)
    'Called to create a File Association based on the parameters
    Public Function CreateFileAssociation(ByVal extension As String, ByVal className As String, ByVal description As String, ByVal exeProgram As String) As Boolean

        Dim classType As RegistryKey
        Dim exeKey As RegistryKey
        Dim extensionKey As RegistryKey

        ' A missing leading dot is added, so "abc" and ".abc" both register .abc. The text must
        ' not be empty, because Substring runs before the Try.
        If extension.Substring(0, 1) <> "." Then extension = "." & extension
        extensionKey = Nothing
        classType = Nothing
        exeKey = Nothing

        Try
            ' This create new key 'New Entry For extension'

            extensionKey = Registry.ClassesRoot.CreateSubKey(extension)
            extensionKey.SetValue("", className)

            'This create key 'New Entry For Description of extension'

            classType = Registry.ClassesRoot.CreateSubKey(className)
            classType.SetValue("", description)

            ' The open command is exeProgram followed by a quoted %1, for example app.exe "%1".
            ' The shell replaces %1 with the opened file's path, and the quotes keep a path with
            ' spaces as one argument.
            exeKey = Registry.ClassesRoot.CreateSubKey(className & "\Shell\Open\Command")
            exeKey.SetValue("", exeProgram & " ""%1""")


        Catch ex As Exception
            ' Any failure returns False. Finally still closes whichever keys were opened, and the
            ' shell notification below is skipped.
            Return False

        Finally
            If Not extensionKey Is Nothing Then extensionKey.Close()
            If Not classType Is Nothing Then classType.Close()
            If Not exeKey Is Nothing Then exeKey.Close()
        End Try

        SHChangeNotify(&H8000000, 0, 0, 0)
        Return True
    End Function
End Module
