' Stand-in for the Report Viewer's LocalReport: reads the report definition (RDL) from the embedded
' resource that ReportEmbeddedResource names, checks parameters against it and renders it as text.
Imports System.Linq
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Xml.Linq

Public Class LocalReport
    Private ReadOnly m_DataSources As New List(Of ReportDataSource)
    Private ReadOnly m_Values As New Dictionary(Of String, String)
    Private m_ResourceName As String
    Private m_Assembly As Assembly
    Private m_Definition As XElement

    Public ReadOnly Property DataSources() As IList(Of ReportDataSource)
        Get
            Return m_DataSources
        End Get
    End Property

    ' The resource is looked up in the assembly that names it.
    Public Property ReportEmbeddedResource() As String
        Get
            Return m_ResourceName
        End Get
        <MethodImpl(MethodImplOptions.NoInlining)>
        Set(ByVal value As String)
            m_ResourceName = value
            m_Assembly = Assembly.GetCallingAssembly()
            m_Definition = Nothing
        End Set
    End Property

    Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
        Dim declared = Elements("ReportParameter").Select(Function(p) p.Attribute("Name").Value).ToList()
        For Each parameter In parameters
            If Not declared.Contains(parameter.Name) Then
                Throw New ArgumentException("An attempt was made to set a report parameter '" & parameter.Name & "' that is not defined in this report.")
            End If
            m_Values(parameter.Name) = parameter.Value
        Next
    End Sub

    ''' <summary>
    ''' In this stub Render takes no format and returns plain text: each declared parameter's prompt
    ''' and value, then per data set a tab-separated line of field names and one line per row; the
    ''' Report Viewer's LocalReport.Render takes a format name and returns the rendered bytes.
    ''' </summary>
    Friend Function Render() As String
        Dim text As New Text.StringBuilder()
        For Each parameter In Elements("ReportParameter")
            Dim value As String = Nothing
            m_Values.TryGetValue(parameter.Attribute("Name").Value, value)
            text.AppendLine(Child(parameter, "Prompt") & " " & value)
        Next
        For Each dataSet In Elements("DataSet")
            Dim fields = dataSet.Descendants().Where(Function(x) x.Name.LocalName = "Field").Select(Function(f) Child(f, "DataField")).ToList()
            Dim source = m_DataSources.FirstOrDefault(Function(s) s.Name = dataSet.Attribute("Name").Value)
            text.AppendLine()
            text.AppendLine(String.Join(vbTab, fields))
            If source IsNot Nothing AndAlso TypeOf source.Value Is IEnumerable Then
                For Each row In DirectCast(source.Value, IEnumerable)
                    Dim properties = ComponentModel.TypeDescriptor.GetProperties(row)
                    text.AppendLine(String.Join(vbTab, fields.Select(Function(f) FieldText(properties(f).GetValue(row)))))
                Next
            End If
        Next
        Return text.ToString()
    End Function

    Private Shared Function FieldText(ByVal value As Object) As String
        ' Here every Decimal gets two decimals and every Date a short date, whatever format the
        ' report gives its text boxes, unlike the Report Viewer, which applies those formats.
        If TypeOf value Is Decimal Then Return DirectCast(value, Decimal).ToString("N2")
        If TypeOf value Is Date Then Return DirectCast(value, Date).ToShortDateString()
        Return Convert.ToString(value)
    End Function

    Private Shared Function Child(ByVal element As XElement, ByVal name As String) As String
        Dim found = element.Elements().FirstOrDefault(Function(x) x.Name.LocalName = name)
        Return If(found Is Nothing, "", found.Value)
    End Function

    Private Function Elements(ByVal name As String) As IEnumerable(Of XElement)
        If m_Definition Is Nothing Then
            Dim stream As IO.Stream = Nothing
            If m_Assembly IsNot Nothing AndAlso m_ResourceName IsNot Nothing Then stream = m_Assembly.GetManifestResourceStream(m_ResourceName)
            If stream Is Nothing Then
                Throw New InvalidOperationException("The report definition for report '" & m_ResourceName & "' has not been specified.")
            End If
            Using stream
                m_Definition = XElement.Load(stream)
            End Using
        End If
        Return m_Definition.Descendants().Where(Function(x) x.Name.LocalName = name)
    End Function
End Class
