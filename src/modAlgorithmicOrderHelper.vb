Public Module modAlgorithmicOrderHelper

    Public Enum eAlgorithmicOrderContractsCountType
        Contracts
        Percentage
    End Enum

    ''' <summary>
    ''' A count of contracts read from its string: a plain number is a count of contracts, a number
    ''' with a trailing % is a percentage.
    ''' </summary>
    Public Class AlgorithmicOrderContractsCount

        Private m_Value As Decimal
        Private m_Type As eAlgorithmicOrderContractsCountType

        Public Sub New(ByVal contractsCount As String)
            m_Type = TypedIIf(Of eAlgorithmicOrderContractsCountType)(contractsCount.EndsWith("%"), _
                eAlgorithmicOrderContractsCountType.Percentage, eAlgorithmicOrderContractsCountType.Contracts)
            m_Value = CDec(contractsCount.TrimEnd("%"c))
        End Sub

        Public ReadOnly Property Value() As Decimal
            Get
                Return m_Value
            End Get
        End Property

        Public ReadOnly Property Type() As eAlgorithmicOrderContractsCountType
            Get
                Return m_Type
            End Get
        End Property

    End Class

    ''' <summary> The string that AlgorithmicOrderContractsCount reads back, such as "3" or "25%". </summary>
    Public Function GetContractsCountString(ByVal value As Decimal, ByVal isPercent As Boolean) As String
        Return CStr(value) & TypedIIf(Of String)(isPercent, "%", "")
    End Function

    ''' <summary> IIf that returns the type of its parts. </summary>
    Public Function TypedIIf(Of T)(ByVal condition As Boolean, ByVal truePart As T, ByVal falsePart As T) As T
        If condition Then Return truePart
        Return falsePart
    End Function

End Module
