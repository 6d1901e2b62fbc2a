''' <summary> Tests of the TWAP Profile Manager, through the dialog as the program joins it. </summary>
Public Class ProfileManagerTests

#Region " Helpers "

    ''' <summary> A profile of properties 0 to 10, in the order the dialog reads them. </summary>
    Private Shared Function NewProfile(ByVal instance As Integer, ByVal ParamArray values() As String) As AlgorithmicOrderProperties
        ' Each value becomes one property in call order, so a value's position in the call is its
        ' index for AlgoOrderProperty; Unit is left unset.
        Dim profile As New AlgorithmicOrderProperties With {.Instance = instance}
        For Each sValue As String In values
            profile.Properties.Add(New AlgorithmicOrderProperty With {.DefValue = sValue})
        Next
        Return profile
    End Function

    ''' <summary> The designer's defaults: chunk size and interval, interval in seconds, execute immediately. </summary>
    Private Shared Function DefaultProfile() As AlgorithmicOrderProperties
        ' Judging by how the tests use them, indexes 0 to 2 enable chunk size, interval and
        ' duration, 3 is the chunk size, 4 and 6 say interval and duration are in seconds, 5 and 7
        ' are their values, 8 is the distance, 9 is execute immediately and 10 the start time.
        Return NewProfile(0, "True", "True", "False", "1", "True", "60", "False", "1", "0", "True", "2026-01-01 00:00:00")
    End Function

    ''' <summary>
    ''' Setting CustomProperties loads the controls without ShowDialog, as the assertions straight
    ''' after OpenDialog show; AOShortName is set first, in the same order frmMain uses.
    ''' </summary>
    Private Shared Function OpenDialog(ByVal profile As AlgorithmicOrderProperties) As dlgProfileManager
        Dim dlg As New dlgProfileManager
        dlg.AOShortName = "TW"
        dlg.CustomProperties = profile
        Return dlg
    End Function

    ''' <summary>
    ''' Passing True searches nested containers too, and the first match is taken; an unknown name
    ''' leaves an empty array, so indexing it throws and a renamed control fails the test at once.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary> Shows the dialog, edits it once shown, then presses OK or Cancel. </summary>
    Private Shared Function ShowAndPress(ByVal dlg As dlgProfileManager, ByVal ok As Boolean, _
        Optional ByVal edit As Action = Nothing) As DialogResult
        ' ShowDialog blocks until the dialog closes, so the edits run from Shown, once the
        ' controls are live; pressing the accept or cancel button then ends the modal loop and
        ' sets the result that ShowDialog returns.
        AddHandler dlg.Shown, Sub()
                                  If edit IsNot Nothing Then edit()
                                  ' AcceptButton and CancelButton are typed IButtonControl, hence
                                  ' the cast to Button for PerformClick.
                                  CType(If(ok, dlg.AcceptButton, dlg.CancelButton), Button).PerformClick()
                              End Sub
        Return dlg.ShowDialog()
    End Function

    ''' <summary>
    ''' The My.Forms default instance, so each test reaches the same open frmMain and can read the
    ''' lblAppMode text that SetAppMode writes.
    ''' </summary>
    Private Shared ReadOnly Property MainWindow() As frmMain
        Get
            Return Global.AlgorithmicOrders.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary> Shows the main window as the program starts it with this instance number. </summary>
    Private Shared Sub ShowMainWindow(ByVal instance As String)
        ' Sets the non-public InternalCommandLine by reflection so that CommandLineArgs(0) in
        ' frmMain_Load reads this instance; it must come before Show, because Load runs on the
        ' first Show.
        GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", _
            Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue( _
            Global.AlgorithmicOrders.My.MyProject.Application, New ObjectModel.ReadOnlyCollection(Of String)({instance}))
        MainWindow.Show()
    End Sub

    ''' <summary> The profile file that the program names with its product name. </summary>
    Private Shared Function ProfileFile(ByVal instance As Integer) As String
        ' Uses the literal product name, so it matches the file frmMain builds only while
        ' Application.ProductName is AlgorithmicOrders.
        Return GetXMLFileName("AlgorithmicOrders", CStr(instance))
    End Function

#End Region

    <Fact>
    Public Sub OpenProfileShowsItsValues()
        ' Index 3 of 25% ticks the percent box, index 4 False selects minutes for the interval of
        ' 3, index 6 True selects seconds for the duration of 90, and indexes 0 to 2 enable chunk
        ' size and duration, which gives the Chunk_Size_Duration mode.
        Dim profile = NewProfile(5, "True", "False", "True", "25%", "False", "3", "True", "90", "2", "True", "2026-01-01 00:00:00")
        Dim dlg = OpenDialog(profile)
        Assert.Equal(25D, Find(Of NumericUpDown)(dlg, "nudChunkSize").Value)
        Assert.True(Find(Of CheckBox)(dlg, "cbPercent_ChunkSize").Checked)
        Assert.True(Find(Of RadioButton)(dlg, "rbIntervalMinutes").Checked)
        Assert.Equal("Minute(s)", Find(Of Label)(dlg, "lIntervalUnit").Text)
        Assert.Equal(3D, Find(Of NumericUpDown)(dlg, "nudTimeInterval").Value)
        Assert.True(Find(Of RadioButton)(dlg, "rbDurationSeconds").Checked)
        Assert.Equal(90D, Find(Of NumericUpDown)(dlg, "nudDuration").Value)
        Dim nudInstance = Find(Of NumericUpDown)(dlg, "nudInstance")
        ' With the two-letter short name TW, the instance field allows at most 99.
        Assert.True(nudInstance.Enabled)
        Assert.Equal(99D, nudInstance.Maximum)
        Assert.Equal(5D, nudInstance.Value)
        Assert.Contains("Chunk_Size_Duration", Find(Of Label)(MainWindow, "lblAppMode").Text)
        ' Opening alone writes instance 5's file, and with execute immediately on (index 9) the
        ' saved start time is about five minutes from now rather than the stored one; the range
        ' allows a minute either way.
        Dim startTime = CDate(Deserialize(ProfileFile(5)).AlgoOrderProperty(10).DefValue)
        Assert.InRange((startTime - Date.Now.AddMinutes(5)).TotalSeconds, -60, 60)

        ' An instance too long for the short name is kept in the disabled field, and the rest loads.
        profile.Instance = 100
        ' Instance 100 is over the maximum of 99, yet it shows in the disabled field and the later
        ' properties still load.
        dlg = OpenDialog(profile)
        Assert.False(Find(Of NumericUpDown)(dlg, "nudInstance").Enabled)
        Assert.Equal(100D, Find(Of NumericUpDown)(dlg, "nudInstance").Value)
        Assert.Equal(25D, Find(Of NumericUpDown)(dlg, "nudChunkSize").Value)
    End Sub

    <Fact>
    Public Sub InputModeAllowsExactlyTwo()
        Dim dlg = OpenDialog(DefaultProfile())
        ' The default profile enables chunk size and interval; unticking interval leaves one
        ' input, so OK turns off.
        Find(Of CheckBox)(dlg, "cbInterval").Checked = False
        Assert.False(Find(Of Button)(dlg, "btnOK").Enabled)
        ' Ticking duration restores two inputs: the interval checkbox is locked, its value field
        ' is off and OK comes back.
        Find(Of CheckBox)(dlg, "cbDuration").Checked = True
        Assert.False(Find(Of CheckBox)(dlg, "cbInterval").Enabled)
        Assert.True(Find(Of NumericUpDown)(dlg, "nudChunkSize").Enabled)
        Assert.True(Find(Of NumericUpDown)(dlg, "nudDuration").Enabled)
        Assert.False(Find(Of NumericUpDown)(dlg, "nudTimeInterval").Enabled)
        Assert.True(Find(Of Button)(dlg, "btnOK").Enabled)
    End Sub

    <Fact>
    Public Sub ChunkSizeInPercentIsAtMost100()
        Dim dlg = OpenDialog(DefaultProfile())
        Dim nudChunkSize = Find(Of NumericUpDown)(dlg, "nudChunkSize")
        ' 500 is allowed as a contract count; switching to percent clamps it to 100.
        nudChunkSize.Value = 500
        Find(Of CheckBox)(dlg, "cbPercent_ChunkSize").Checked = True
        Assert.Equal(100D, nudChunkSize.Value)
    End Sub

    <Fact>
    Public Sub SwitchingUnitsConvertsTheInterval()
        Dim dlg = OpenDialog(DefaultProfile())
        Dim nudTimeInterval = Find(Of NumericUpDown)(dlg, "nudTimeInterval")
        ' 90 seconds becomes 2 minutes, so halves go up; switching back gives 120, not 90, and 30
        ' seconds becomes 1 minute rather than 0.
        nudTimeInterval.Value = 90
        Find(Of RadioButton)(dlg, "rbIntervalMinutes").Checked = True
        Assert.Equal(2D, nudTimeInterval.Value)
        Find(Of RadioButton)(dlg, "rbIntervalSeconds").Checked = True
        Assert.Equal(120D, nudTimeInterval.Value)
        nudTimeInterval.Value = 30
        Find(Of RadioButton)(dlg, "rbIntervalMinutes").Checked = True
        Assert.Equal(1D, nudTimeInterval.Value)
    End Sub

    <Fact>
    Public Sub StartTimeIsSavedOnlyWhenNotImmediate()
        Dim startTime As New Date(2030, 5, 6, 7, 8, 9)
        Dim profile = DefaultProfile()
        Dim dlg = OpenDialog(profile)
        ' Taken after OpenDialog, because opening may already rewrite index 10, as the five-minute
        ' check above shows.
        Dim sOpened As String = profile.AlgoOrderProperty(10).DefValue
        ShowAndPress(dlg, True, Sub() Find(Of DateTimePicker)(dlg, "dtpExecutionStartTime").Value = startTime)
        ' With execute immediately on, a picked start time is not saved and index 10 keeps its
        ' value from opening.
        Assert.Equal(sOpened, profile.AlgoOrderProperty(10).DefValue)

        dlg = OpenDialog(profile)
        ' Unticking execute immediately enables the start-time panel, and then both index 9 False
        ' and the picked time are saved.
        ShowAndPress(dlg, True, Sub()
                                    Find(Of CheckBox)(dlg, "cbExecuteImmediately").Checked = False
                                    Assert.True(Find(Of Panel)(dlg, "pnlExecutionStartTime").Enabled)
                                    Find(Of DateTimePicker)(dlg, "dtpExecutionStartTime").Value = startTime
                                End Sub)
        Assert.Equal("False", profile.AlgoOrderProperty(9).DefValue)
        Assert.Equal(startTime, CDate(profile.AlgoOrderProperty(10).DefValue))
    End Sub

    <Fact>
    Public Sub OkSavesEditedValues()
        Dim profile = DefaultProfile()
        Dim dlg = OpenDialog(profile)
        Dim result = ShowAndPress(dlg, True, Sub()
                                                 ' The instance goes to profile.Instance, not to one
                                                 ' of the indexed properties.
                                                 Find(Of NumericUpDown)(dlg, "nudInstance").Value = 7
                                                 Find(Of NumericUpDown)(dlg, "nudChunkSize").Value = 25
                                                 Find(Of CheckBox)(dlg, "cbPercent_ChunkSize").Checked = True
                                                 Find(Of RadioButton)(dlg, "rbIntervalMinutes").Checked = True
                                                 Find(Of NumericUpDown)(dlg, "nudTimeInterval").Value = 2
                                                 Find(Of RadioButton)(dlg, "rbDurationSeconds").Checked = True
                                                 Find(Of NumericUpDown)(dlg, "nudDuration").Value = 30
                                                 Find(Of NumericUpDown)(dlg, "nudDistance").Value = 3
                                                 Find(Of CheckBox)(dlg, "cbInterval").Checked = False
                                                 Find(Of CheckBox)(dlg, "cbDuration").Checked = True
                                             End Sub)
        ' OK after edits returns Yes, the only result on which frmMain serializes the profile.
        Assert.Equal(DialogResult.Yes, result)
        Assert.True(dlg.HasChanges)
        Assert.Equal(7, profile.Instance)
        ' Properties 0 to 8 in index order; a chunk size of 25 with percent is stored as 25%, the
        ' form AlgorithmicOrderContractsCount reads back.
        Assert.Equal({"True", "False", "True", "25%", "False", "2", "True", "30", "3"}, _
            profile.Properties.Take(9).Select(Function(p) p.DefValue))
        ' The chosen units are stored in Unit next to the interval and duration values.
        Assert.Equal("Minute(s)", profile.AlgoOrderProperty(5).Unit)
        Assert.Equal("Second(s)", profile.AlgoOrderProperty(7).Unit)
        Assert.Contains("Chunk_Size_Duration", Find(Of Label)(MainWindow, "lblAppMode").Text)

        ' Pressing OK on the saved profile with no edits returns Ignore, so frmMain writes
        ' nothing.
        Assert.Equal(DialogResult.Ignore, ShowAndPress(OpenDialog(profile), True))
    End Sub

    <Fact>
    Public Sub CancelKeepsTheProperties()
        Dim profile = DefaultProfile()
        Dim dlg = OpenDialog(profile)
        Dim result = ShowAndPress(dlg, False, Sub() Find(Of NumericUpDown)(dlg, "nudChunkSize").Value = 9)
        ' Cancel returns No and index 3 keeps its opening value of 1, although 9 was entered.
        Assert.Equal(DialogResult.No, result)
        Assert.Equal("1", profile.AlgoOrderProperty(3).DefValue)
    End Sub

    <Fact>
    Public Sub MainWindowLoadsAndSavesTheInstanceProfile()
        ' Deleting instance 6's file first means the final read can only pass if the dialog's save
        ' reached it.
        IO.File.Delete(ProfileFile(6))
        ' A chunk size of 5 tells this file apart from the default of 1.
        Serialize(NewProfile(4, "True", "True", "False", "5", "True", "60", "False", "1", "0", "True", "2026-01-01 00:00:00"), ProfileFile(4))
        Dim nChunkSizeShown As Decimal
        ' The button click runs ShowDialog modally, so the timer, ticking in the dialog's message
        ' loop, finds the open dialog, reads it and presses OK.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dlg = Application.OpenForms.OfType(Of dlgProfileManager)().FirstOrDefault()
                                   If dlg Is Nothing Then Exit Sub
                                   ' Stopped first so that later ticks do not act on the dialog
                                   ' again.
                                   timer.Stop()
                                   nChunkSizeShown = Find(Of NumericUpDown)(dlg, "nudChunkSize").Value
                                   ' frmMain names the saved file from CustomProperties.Instance,
                                   ' so changing it here sends the save to instance 6.
                                   Find(Of NumericUpDown)(dlg, "nudInstance").Value = 6
                                   dlg.AcceptButton.PerformClick()
                               End Sub
        ' Showing the window before the click makes Load read instance 4's profile.
        ShowMainWindow("4")
        timer.Start()
        Find(Of Button)(MainWindow, "btnProfileManager").PerformClick()
        MainWindow.Close()
        Assert.Equal(5D, nChunkSizeShown)
        Assert.Equal("5", Deserialize(ProfileFile(6)).AlgoOrderProperty(3).DefValue)
    End Sub

    <Fact>
    Public Sub NoPropertiesIsReported()
        ' With no file for instance 8, Deserialize throws in Load, the error is listed and
        ' m_CustomProperties stays Nothing.
        IO.File.Delete(ProfileFile(8))
        ShowMainWindow("8")
        ' With no properties the dialog closes itself, so the click returns without a modal wait.
        Find(Of Button)(MainWindow, "btnProfileManager").PerformClick()
        Dim messages = Find(Of ListBox)(MainWindow, "lstMessages").Items.Cast(Of String)().ToList()
        ' Read before Close, while the window is still open.
        Dim bEnabled As Boolean = MainWindow.Enabled
        MainWindow.Close()
        Assert.True(bEnabled)
        Assert.Contains(messages, Function(m) m.Contains("There are no properties."))
    End Sub

    <Fact>
    Public Sub ContractsCountStringReadsBack()
        For Each bPercent As Boolean In {False, True}
            ' A plain count and a percentage must both come back from the string as 25 with the
            ' right type.
            Dim count As New modAlgorithmicOrderHelper.AlgorithmicOrderContractsCount(GetContractsCountString(25, bPercent))
            Assert.Equal(25D, count.Value)
            Assert.Equal(bPercent, count.Type = eAlgorithmicOrderContractsCountType.Percentage)
        Next
        ' The percent sign follows the number with no space.
        Assert.Equal("25%", GetContractsCountString(25, True))
    End Sub

End Class
