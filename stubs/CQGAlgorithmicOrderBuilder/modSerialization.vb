' Stand-in for the outside CQGAlgorithmicOrderBuilder library: only the members that AlgorithmicOrders calls.
Imports System.IO
Imports System.Xml.Serialization

''' <summary> Reads and writes the properties of an algorithmic order as XML files. </summary>
Public Module modSerialization

    Private ReadOnly m_Serializer As New XmlSerializer(GetType(AlgorithmicOrderProperties))

    ''' <summary> The file of an application's instance, in the program's own folder. </summary>
    Public Function GetXMLFileName(ByVal applicationName As String, ByVal instance As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, applicationName & "_" & instance & ".xml")
    End Function

    Public Sub Serialize(ByVal properties As AlgorithmicOrderProperties, ByVal fileName As String)
        Using writer As New StreamWriter(fileName)
            m_Serializer.Serialize(writer, properties)
        End Using
    End Sub

    Public Function Deserialize(ByVal fileName As String) As AlgorithmicOrderProperties
        Using reader As New StreamReader(fileName)
            Return CType(m_Serializer.Deserialize(reader), AlgorithmicOrderProperties)
        End Using
    End Function

End Module
