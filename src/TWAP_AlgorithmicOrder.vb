''' <summary> The TWAP algorithmic order. </summary>
Public Class TWAP_AlgorithmicOrder

    ''' <summary> The two of the three order inputs that the user gives; the third is derived. </summary>
    Public Enum eTWAPInputType
        Chunk_Size_Time_Interval
        Chunk_Size_Duration
        Time_Interval_Duration
    End Enum

End Class
