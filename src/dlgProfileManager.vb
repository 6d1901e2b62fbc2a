' Edits an AlgorithmicOrderProperties object through form controls. The caller sets AOShortName,
' then CustomProperties, whose setter runs Initialize to copy the indexed property values 0 to 10
' into check boxes, radio buttons, numeric fields and a date picker. While the form is open, the
' mode check-box handlers enable OK only when exactly two of chunk size, interval and duration are
' checked, and they derive m_InputType from that pair. On an OK close, each control is compared
' with its stored text and any difference is written back, raising m_HasChanges. frmMain is then
' told the input type, and DialogResult becomes Yes or Ignore.
Imports CQGAlgorithmicOrderBuilder

''' <summary> The form to define TWAP AO parameters. </summary>
Public Class dlgProfileManager
    Implements ICustomProperties

#Region " Variables "

    ''' <summary>
    ''' Initialize reads this length, so it must be set before CustomProperties. Its length plus the
    ''' instance's digit count must stay within 4 for the instance field to be editable.
    ''' </summary>
    Private m_AOShortName As String
    ''' <summary>
    ''' Entries are used by position: 0-2 are the mode check boxes, 3 is the chunk size text, 4 and
    ''' 6 are seconds flags, 5 and 7 are the interval and duration numbers, 8 is distance, 9 is
    ''' execute-immediately and 10 is the start time.
    ''' </summary>
    Private m_CustomProperties As AlgorithmicOrderProperties = Nothing
    ''' <summary>
    ''' Only ever set to True in this class, so once raised it stays true for any later close of the
    ''' same form instance.
    ''' </summary>
    Private m_HasChanges As Boolean = False
    ''' <summary>
    ''' Recomputed by UpdateInputType from the mode check boxes and passed to frmMain.SetAppMode at
    ''' load and on an OK close.
    ''' </summary>
    Private m_InputType As TWAP_AlgorithmicOrder.eTWAPInputType = _
        TWAP_AlgorithmicOrder.eTWAPInputType.Chunk_Size_Time_Interval

#End Region

#Region " Handlers "

    ''' <summary>
    ''' Stored texts are parsed with CBool, CDbl, CUInt and CDate before comparing, so each entry
    ''' must hold text of that kind, and only real differences raise m_HasChanges.
    ''' </summary>
    Private Sub dlgProfileManager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' The Cancel button and Esc both return No, which skips saving. Closing the window any
            ' other way gives a CloseReason other than None and also returns here, unless OK closes it
            ' (Mono reports that close as UserClosing).
            If DialogResult = Windows.Forms.DialogResult.No OrElse _
                (e.CloseReason <> CloseReason.None AndAlso DialogResult <> Windows.Forms.DialogResult.OK) Then Exit Sub
            'Saving changes 
            If m_CustomProperties.Instance <> nudInstance.Value Then
                m_CustomProperties.Instance = nudInstance.Value
                m_HasChanges = True
            End If

            With m_CustomProperties.AlgoOrderProperty(0)
                If CBool(.DefValue) <> cbChunkSize.Checked Then
                    .DefValue = cbChunkSize.Checked.ToString
                    m_HasChanges = True
                End If
            End With
            With m_CustomProperties.AlgoOrderProperty(1)
                If CBool(.DefValue) <> cbInterval.Checked Then
                    .DefValue = cbInterval.Checked.ToString
                    m_HasChanges = True
                End If
            End With
            With m_CustomProperties.AlgoOrderProperty(2)
                If CBool(.DefValue) <> cbDuration.Checked Then
                    .DefValue = cbDuration.Checked.ToString
                    m_HasChanges = True
                End If
            End With
            ' Chunk size is stored as one string built from the number and the percent flag, so it
            ' is compared as text, case-sensitively, against a freshly built string.
            With m_CustomProperties.AlgoOrderProperty(3)
                Dim sVal As String = GetContractsCountString( _
                    nudChunkSize.Value, cbPercent_ChunkSize.Checked)
                If String.Compare(.DefValue, sVal, False) <> 0 Then
                    .DefValue = sVal
                    m_HasChanges = True
                End If
            End With
            ' Index 4 is handled before 5 so that lIntervalUnit holds the current unit when it is
            ' copied into the interval's Unit. That Unit is written only when the interval number
            ' itself changed.
            With m_CustomProperties.AlgoOrderProperty(4)
                If CBool(.DefValue) <> rbIntervalSeconds.Checked Then
                    .DefValue = CStr(rbIntervalSeconds.Checked)
                    lIntervalUnit.Text = _
                        IIf(rbIntervalSeconds.Checked, rbIntervalSeconds.Text, rbIntervalMinutes.Text)
                    m_HasChanges = True
                End If
            End With
            With m_CustomProperties.AlgoOrderProperty(5)
                If CDbl(.DefValue) <> nudTimeInterval.Value Then
                    .DefValue = CStr(nudTimeInterval.Value)
                    .Unit = lIntervalUnit.Text
                    m_HasChanges = True
                End If
            End With
            ' Same pairing as 4 and 5: the duration unit label is refreshed here and copied into
            ' property 7's Unit only when the duration number changes.
            With m_CustomProperties.AlgoOrderProperty(6)
                If CBool(.DefValue) <> rbDurationSeconds.Checked Then
                    .DefValue = CStr(rbDurationSeconds.Checked)
                    lDurationUnit.Text = _
                        IIf(rbDurationSeconds.Checked, rbDurationSeconds.Text, rbDurationMinutes.Text)
                    m_HasChanges = True
                End If
            End With
            With m_CustomProperties.AlgoOrderProperty(7)
                If nudDuration.Value <> CUInt(.DefValue) Then
                    .DefValue = CStr(nudDuration.Value)
                    .Unit = lDurationUnit.Text
                    m_HasChanges = True
                End If
            End With
            With m_CustomProperties.AlgoOrderProperty(8)
                If nudDistance.Value <> CUInt(.DefValue) Then
                    .DefValue = CStr(nudDistance.Value)
                    m_HasChanges = True
                End If
            End With
            With m_CustomProperties.AlgoOrderProperty(9)
                If CBool(.DefValue) <> cbExecuteImmediately.Checked Then
                    .DefValue = CStr(cbExecuteImmediately.Checked)
                    m_HasChanges = True
                End If
            End With
            ' Both sides go through a string round trip, so parts of the picker's time finer than
            ' the string form, such as milliseconds, are ignored. The start time is not saved
            ' while execution is immediate.
            With m_CustomProperties.AlgoOrderProperty(10)
                If CDate(.DefValue) <> CDate(CStr(dtpExecutionStartTime.Value)) AndAlso _
                    Not cbExecuteImmediately.Checked Then
                    .DefValue = CStr(dtpExecutionStartTime.Value)
                    m_HasChanges = True
                End If
            End With


            ' The edits above are already stored in m_CustomProperties here. The user's Yes or No
            ' becomes the dialog result, and the method returns before SetAppMode and the
            ' Yes/Ignore result below.
            If m_HasChanges AndAlso e.CloseReason = CloseReason.UserClosing AndAlso Not e.Cancel AndAlso DialogResult = Windows.Forms.DialogResult.Cancel Then
                DialogResult = MessageBox.Show("Do you want to save properties before closing?", Me.Name, _
                     MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Exit Sub
            End If
            frmMain.SetAppMode(m_InputType)
            ' Yes tells the caller that something was changed and Ignore that nothing was.
            DialogResult = TypedIIf(Of Windows.Forms.DialogResult)( _
                m_HasChanges, Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.Ignore)
        Catch ex As Exception
            ' A stored value that fails to convert lands here and is logged, and the close still
            ' proceeds because e.Cancel is untouched.
            frmMain.ProcessMessage(ex.Message, modConstantsAndEnums.eLogLevel.Error_, modConstantsAndEnums.eMessageAccessibilityLevel.All, 100)
        End Try
    End Sub

    Private Sub cbPercent_ChunkSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPercent_ChunkSize.CheckedChanged
        Try
            ' Lowering Maximum clamps a larger current value: 250 contracts becomes 100 when the
            ' percent box is checked.
            nudChunkSize.Maximum = _
                TypedIIf(Of Decimal)(cbPercent_ChunkSize.Checked, 100, 9999)
        Catch ex As Exception
            frmMain.ProcessMessage(ex.Message, modConstantsAndEnums.eLogLevel.Error_, modConstantsAndEnums.eMessageAccessibilityLevel.All, 100)
        End Try
    End Sub

    Private Sub cbExecuteImmediately_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbExecuteImmediately.CheckedChanged
        Try
            ' Matches the save rule for property 10, which is skipped while execution is
            ' immediate.
            pnlExecutionStartTime.Enabled = Not cbExecuteImmediately.Checked
        Catch ex As Exception
            frmMain.ProcessMessage(ex.Message, modConstantsAndEnums.eLogLevel.Error_, modConstantsAndEnums.eMessageAccessibilityLevel.All, 100)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all three mode check boxes, so any toggle re-evaluates which inputs and OK are
    ''' enabled.
    ''' </summary>
    Private Sub cbChunkSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbChunkSize.CheckedChanged, cbInterval.CheckedChanged, cbDuration.CheckedChanged
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Only the minutes button is wired, but it also unchecks when seconds is chosen, so the Else
    ''' branch covers the switch back to seconds. The converted number must fit nudTimeInterval's
    ''' range, since Value rejects numbers outside it.
    ''' </summary>
    Private Sub rbIntervalMinutes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbIntervalMinutes.CheckedChanged
        If rbIntervalMinutes.Checked Then
            lIntervalUnit.Text = rbIntervalMinutes.Text
            nudTimeInterval.Value = SecondsToMinutes(nudTimeInterval.Value)
        Else
            lIntervalUnit.Text = rbIntervalSeconds.Text
            nudTimeInterval.Value = MinutesToSeconds(nudTimeInterval.Value)
        End If
    End Sub

    Private Sub rbDurationMinutes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDurationMinutes.CheckedChanged
        If rbDurationMinutes.Checked Then
            lDurationUnit.Text = rbDurationMinutes.Text
            nudDuration.Value = SecondsToMinutes(nudDuration.Value)
        Else
            lDurationUnit.Text = rbDurationSeconds.Text
            nudDuration.Value = MinutesToSeconds(nudDuration.Value)
        End If
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Anything under a minute becomes 1 so the field never drops to zero. Otherwise CInt rounds
    ''' half to even, so 90 s gives 2 and 150 s also gives 2.
    ''' </summary>
    Private Function SecondsToMinutes(ByVal seconds As Decimal) As Integer
        Return IIf(seconds < 60, 1, CInt(seconds / 60))
    End Function

    ''' <summary>
    ''' Exact only for whole minutes: 3 becomes 180. The Decimal product is narrowed to Integer on
    ''' return.
    ''' </summary>
    Private Function MinutesToSeconds(ByVal minutes As Decimal) As Integer
        Return minutes * 60
    End Function

    Private Sub Initialize()
        Try
            If m_CustomProperties Is Nothing Then
                frmMain.ProcessMessage("There are no properties.", modConstantsAndEnums.eLogLevel.Error_, modConstantsAndEnums.eMessageAccessibilityLevel.All, 100)
                Me.Close()
            End If

            With nudInstance
                ' Example: a two-character short name allows instances up to 99, and the field
                ' stays editable while the instance has at most two digits.
                .Enabled = m_AOShortName.Length + _
                    CStr(m_CustomProperties.Instance).Length <= 4
                ' Maximum is set before Value. It also takes in a stored instance above it, which
                ' is then shown in the disabled field and kept.
                .Maximum = Math.Max(10 ^ (4 - m_AOShortName.Length) - 1, m_CustomProperties.Instance)
                .Value = m_CustomProperties.Instance
            End With

            ' Setting these check boxes fires cbChunkSize_CheckedChanged, so UpdateControls
            ' re-evaluates the enabled states as each one is loaded.
            With m_CustomProperties.AlgoOrderProperty(0)
                cbChunkSize.Checked = CBool(.DefValue)
            End With
            With m_CustomProperties.AlgoOrderProperty(1)
                cbInterval.Checked = CBool(.DefValue)
            End With
            With m_CustomProperties.AlgoOrderProperty(2)
                cbDuration.Checked = CBool(.DefValue)
            End With
            UpdateInputType()
            frmMain.SetAppMode(m_InputType)

            With m_CustomProperties.AlgoOrderProperty(3)
                ' The stored text yields a number and a type. Checking the percent box afterwards
                ' runs its handler, which limits Maximum to 100.
                Dim contractsCount As New modAlgorithmicOrderHelper.AlgorithmicOrderContractsCount(.DefValue)
                nudChunkSize.Value = contractsCount.Value
                cbPercent_ChunkSize.Checked = (contractsCount.Type = eAlgorithmicOrderContractsCountType.Percentage)
            End With
            With m_CustomProperties.AlgoOrderProperty(4)
                rbIntervalSeconds.Checked = CBool(.DefValue)
                rbIntervalMinutes.Checked = Not CBool(.DefValue)
                lIntervalUnit.Text = IIf(rbIntervalMinutes.Checked, rbIntervalMinutes.Text, rbIntervalSeconds.Text)
            End With
            With m_CustomProperties.AlgoOrderProperty(5)
                ' Loaded after the unit buttons, so any conversion done by their CheckedChanged
                ' handler is replaced by the stored number.
                nudTimeInterval.Value = CDec(.DefValue)
            End With
            With m_CustomProperties.AlgoOrderProperty(6)
                rbDurationSeconds.Checked = CBool(.DefValue)
                lDurationUnit.Text = IIf(rbDurationSeconds.Checked, rbDurationSeconds.Text, rbDurationMinutes.Text)
            End With
            With m_CustomProperties.AlgoOrderProperty(7)
                nudDuration.Value = CDec(.DefValue)
            End With
            With m_CustomProperties.AlgoOrderProperty(8)
                nudDistance.Value = CDec(.DefValue)
            End With
            With m_CustomProperties.AlgoOrderProperty(9)
                cbExecuteImmediately.Checked = CBool(.DefValue)
            End With
            With m_CustomProperties.AlgoOrderProperty(10)
                ' The start time is reset to five minutes from now on every load. When that
                ' differs from the stored value, it is written back and serialized at once to the
                ' XML file named for the product and instance, without raising m_HasChanges.
                dtpExecutionStartTime.Value = Date.Now.AddMinutes(5)
                If CDate(.DefValue) <> dtpExecutionStartTime.Value Then
                    m_CustomProperties.AlgoOrderProperty(10).DefValue = CStr(dtpExecutionStartTime.Value)
                    Serialize(m_CustomProperties, GetXMLFileName(Windows.Forms.Application.ProductName, CStr(m_CustomProperties.Instance)))
                End If
            End With
            ' Recomputed after all controls are loaded, so the final mode reflects the loaded
            ' check boxes.
            UpdateInputType()
        Catch ex As Exception
            frmMain.ProcessMessage(ex.Message, modConstantsAndEnums.eLogLevel.Error_, modConstantsAndEnums.eMessageAccessibilityLevel.All, 100)
        End Try
    End Sub

    ''' <summary>
    ''' Each mode check box is disabled once the other two are checked, so the user can check at
    ''' most two.
    ''' </summary>
    Private Sub UpdateControls()
        cbChunkSize.Enabled = Not cbDuration.Checked OrElse Not cbInterval.Checked
        cbDuration.Enabled = Not cbChunkSize.Checked OrElse Not cbInterval.Checked
        cbInterval.Enabled = Not cbDuration.Checked OrElse Not cbChunkSize.Checked

        ' Not binds tighter than Xor. With exactly two boxes checked, one is disabled: (Not True)
        ' Xor True Xor False gives True. With none or one checked, all three are enabled: False
        ' Xor True Xor True gives False, which disables every input and OK.
        Dim bEnabledAll As Boolean = Not cbChunkSize.Enabled Xor cbInterval.Enabled Xor cbDuration.Enabled
        nudChunkSize.Enabled = (cbChunkSize.Enabled And bEnabledAll)
        nudTimeInterval.Enabled = (cbInterval.Enabled And bEnabledAll)
        rbIntervalMinutes.Enabled = (cbInterval.Enabled And bEnabledAll)
        rbIntervalSeconds.Enabled = (cbInterval.Enabled And bEnabledAll)
        nudDuration.Enabled = (cbDuration.Enabled And bEnabledAll)
        rbDurationMinutes.Enabled = (cbDuration.Enabled And bEnabledAll)
        rbDurationSeconds.Enabled = (cbDuration.Enabled And bEnabledAll)
        nudDistance.Enabled = bEnabledAll
        btnOK.Enabled = bEnabledAll

        If bEnabledAll Then UpdateInputType()
    End Sub

    ''' <summary>
    ''' Pairs are tested in order, and with exactly two boxes checked the first equal pair is the
    ''' checked one. For example, with chunk size and duration checked, chunk size differs from
    ''' interval but equals duration. With none checked, the first test already holds.
    ''' </summary>
    Private Sub UpdateInputType()
        If cbChunkSize.Checked = cbInterval.Checked Then
            m_InputType = TWAP_AlgorithmicOrder.eTWAPInputType.Chunk_Size_Time_Interval
        ElseIf cbChunkSize.Checked = cbDuration.Checked Then
            m_InputType = TWAP_AlgorithmicOrder.eTWAPInputType.Chunk_Size_Duration
        ElseIf cbInterval.Checked = cbDuration.Checked Then
            m_InputType = TWAP_AlgorithmicOrder.eTWAPInputType.Time_Interval_Duration
        End If
    End Sub

#End Region

#Region " ICustomProperties Interface "

    Public WriteOnly Property AOShortName() As String Implements ICustomProperties.AOShortName
        Set(ByVal value As String)
            m_AOShortName = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning runs Initialize at once, which fills the controls and may rewrite and serialize
    ''' the start time, so AOShortName must already be set.
    ''' </summary>
    Public Property CustomProperties() As AlgorithmicOrderProperties Implements ICustomProperties.CustomProperties
        Get
            Return m_CustomProperties
        End Get
        Set(ByVal value As AlgorithmicOrderProperties)
            m_CustomProperties = value
            Initialize()
        End Set
    End Property

    ''' <summary>
    ''' Reports what FormClosing recorded, read by the caller after the dialog closes.
    ''' </summary>
    Public ReadOnly Property HasChanges() As Boolean Implements ICustomProperties.HasChanges
        Get
            Return m_HasChanges
        End Get
    End Property

#End Region

End Class
