''' <summary>
''' Log and message-access levels that frmMain.ProcessMessage receives with each message.
''' </summary>
Public Module modConstantsAndEnums

    Public Enum eLogLevel
        Error_
    End Enum

    Public Enum eMessageAccessibilityLevel
        All
    End Enum

End Module
