Imports CQGAlgorithmicOrderBuilder

''' <summary> The main window: opens the TWAP Profile Manager, shows the app mode and the messages. </summary>
Public Class frmMain

#Region " Variables "

    Private m_CustomProperties As AlgorithmicOrderProperties = Nothing
    Private m_InputType As TWAP_AlgorithmicOrder.eTWAPInputType

#End Region

#Region " Handlers "

    ''' <summary> Reads the profile of the instance that the first command-line argument names, 0 by default. </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim sInstance As String = "0"
            If My.Application.CommandLineArgs.Count > 0 Then sInstance = My.Application.CommandLineArgs(0)
            m_CustomProperties = Deserialize(GetXMLFileName(Application.ProductName, sInstance))
        Catch ex As Exception
            ProcessMessage(ex.Message, modConstantsAndEnums.eLogLevel.Error_, modConstantsAndEnums.eMessageAccessibilityLevel.All, 100)
        End Try
    End Sub

    ''' <summary> Opens the Profile Manager and saves the profile when it returns Yes. </summary>
    Private Sub btnProfileManager_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProfileManager.Click
        Try
            Using dlg As New dlgProfileManager
                dlg.AOShortName = "TW"
                dlg.CustomProperties = m_CustomProperties
                ' The dialog closes itself when it has no properties; under Mono, showing it then
                ' would leave this window disabled.
                If Not dlg.IsDisposed AndAlso dlg.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then
                    Serialize(dlg.CustomProperties, GetXMLFileName(Application.ProductName, CStr(dlg.CustomProperties.Instance)))
                End If
            End Using
        Catch ex As Exception
            ProcessMessage(ex.Message, modConstantsAndEnums.eLogLevel.Error_, modConstantsAndEnums.eMessageAccessibilityLevel.All, 100)
        End Try
    End Sub

#End Region

#Region " Methods "

    ''' <summary> Adds the message to the list with its level and code. </summary>
    Public Sub ProcessMessage(ByVal message As String, ByVal logLevel As modConstantsAndEnums.eLogLevel, _
        ByVal accessibilityLevel As modConstantsAndEnums.eMessageAccessibilityLevel, ByVal code As Integer)
        lstMessages.Items.Add(String.Format("{0} [{1}]: {2}", logLevel, code, message))
    End Sub

    ''' <summary> Keeps the TWAP input mode and shows it. </summary>
    Public Sub SetAppMode(ByVal inputType As TWAP_AlgorithmicOrder.eTWAPInputType)
        m_InputType = inputType
        lblAppMode.Text = "App mode: " & m_InputType.ToString()
    End Sub

#End Region

End Class
