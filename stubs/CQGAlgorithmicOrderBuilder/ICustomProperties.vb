' Stand-in for the outside CQGAlgorithmicOrderBuilder library: only the members that AlgorithmicOrders calls.

''' <summary> A form that edits the custom properties of an algorithmic order. </summary>
Public Interface ICustomProperties

    WriteOnly Property AOShortName() As String
    Property CustomProperties() As AlgorithmicOrderProperties
    ReadOnly Property HasChanges() As Boolean

End Interface
