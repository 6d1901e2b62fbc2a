' Stand-in for the outside CQGAlgorithmicOrderBuilder library: only the members that AlgorithmicOrders calls.

''' <summary> The properties of one instance of an algorithmic order, kept in an XML file. </summary>
Public Class AlgorithmicOrderProperties

#Region " Variables "

    Private m_Instance As Integer
    Private m_Properties As New List(Of AlgorithmicOrderProperty)

#End Region

#Region " Properties "

    Public Property Instance() As Integer
        Get
            Return m_Instance
        End Get
        Set(ByVal value As Integer)
            m_Instance = value
        End Set
    End Property

    ''' <summary> The stored properties, in the order their indexes give. </summary>
    Public ReadOnly Property Properties() As List(Of AlgorithmicOrderProperty)
        Get
            Return m_Properties
        End Get
    End Property

    Public ReadOnly Property AlgoOrderProperty(ByVal index As Integer) As AlgorithmicOrderProperty
        Get
            Return m_Properties(index)
        End Get
    End Property

#End Region

End Class

''' <summary> One property of an algorithmic order: its value as a string and its unit. </summary>
Public Class AlgorithmicOrderProperty

    Private m_DefValue As String
    Private m_Unit As String

    Public Property DefValue() As String
        Get
            Return m_DefValue
        End Get
        Set(ByVal value As String)
            m_DefValue = value
        End Set
    End Property

    Public Property Unit() As String
        Get
            Return m_Unit
        End Get
        Set(ByVal value As String)
            m_Unit = value
        End Set
    End Property

End Class
