Option Explicit On
Option Strict On
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
Module Projectserializer
    Public Sub Serialize(ByVal strPath As String, ByVal myProps As HomeCalculator)
        ' The stream is opened before the Try, so a path that cannot be opened throws to the
        ' caller. Only SerializationException is caught and reported, after which the method
        ' returns normally.
        Dim fs As FileStream = New FileStream(strPath, FileMode.OpenOrCreate)
        Dim bf As BinaryFormatter = New BinaryFormatter
        Try
            bf.Serialize(fs, myProps)
            fs.Close()
        Catch ex As SerializationException
            fs.Close()
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Function Deserialize(ByVal strPath As String) As HomeCalculator
        ' A missing file throws FileNotFoundException from here to the caller. On a read error,
        ' the empty HomeCalculator built on the next line is what comes back.
        Dim fs As FileStream = New FileStream(strPath, FileMode.Open)
        Dim myProps As New HomeCalculator
        Try

            Dim bf As BinaryFormatter = New BinaryFormatter
            ' With the binder set, a type outside DocumentBinder's list raises
            ' SerializationException. The Catch below turns that into a message box and an empty
            ' document.
            bf.Binder = New DocumentBinder
            myProps = CType(bf.Deserialize(fs), HomeCalculator)
            fs.Close()
            Return myProps

        Catch ex As SerializationException
            fs.Close()
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return myProps
        End Try

    End Function

    ' A document holds only its own classes and their lists; any other type in a file is refused.
    Private Class DocumentBinder
        Inherits SerializationBinder
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Dim documentTypes As Type() = {GetType(HomeCalculator), GetType(HomeResidentialData), GetType(YearOfEstimate), GetType(BuyResidentialExpense),
                GetType(List(Of HomeResidentialData)), GetType(List(Of YearOfEstimate)), GetType(List(Of BuyResidentialExpense))}
            ' A name that does not resolve gives Nothing, which IndexOf cannot find in the array
            ' either. Unknown types and unlisted types are therefore refused the same way.
            Dim found As Type = Type.GetType(typeName & ", " & assemblyName)
            If Array.IndexOf(documentTypes, found) < 0 Then Throw New SerializationException("Not a whbc document: " & typeName)
            Return found
        End Function
    End Class
End Module
