Option Explicit On
Option Strict On
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
Module Projectserializer
    Public Sub Serialize(ByVal strPath As String, ByVal myProps As HomeCalculator)
        Dim fs As FileStream = New FileStream(strPath, FileMode.OpenOrCreate)
        Dim bf As BinaryFormatter = New BinaryFormatter
        Try
            bf.Serialize(fs, myProps)
            fs.Close()
        Catch ex As SerializationException
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Function Deserialize(ByVal strPath As String) As HomeCalculator
        Dim fs As FileStream = New FileStream(strPath, FileMode.Open)
        Dim myProps As New HomeCalculator
        Try

            Dim bf As BinaryFormatter = New BinaryFormatter
            myProps = CType(bf.Deserialize(fs), HomeCalculator)
            fs.Close()
            Return myProps

        Catch ex As SerializationException
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return myProps
        End Try

    End Function
End Module
