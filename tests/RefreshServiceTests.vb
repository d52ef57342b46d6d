Imports System.IO

' MainDisp's TimerKoushin service on the UI thread: refresh requests from the polling, unit state on
' the panels, and the alarm history.
Public Class RefreshServiceTests

    <Fact>
    Public Sub A_raised_refresh_request_is_answered_so_the_polling_goes_on()
        Dim served As Boolean
        UiThread.WithMainWindow(1, 
            Sub(f)
                ' With the settings screen counted as closed, raising kmkneedkoushinflg must make
                ' the service set kmkkoushinendflg within 3 s. The flag is lowered afterwards so
                ' no later test sees a pending request.
                SubsettingFormOpenFlg = False
                kmkneedkoushindaisu = 0
                kmkkoushinendflg = False
                kmkneedkoushinflg = True
                served = UiThread.PumpUntil(Function() kmkkoushinendflg, 3000)
                kmkneedkoushinflg = False
            End Sub)
        Assert.True(served)
    End Sub

    <Fact>
    Public Sub An_alarm_that_comes_on_is_recorded_once_in_the_history_and_its_CSV()
        Dim after As Integer, afterStaying As Integer
        Dim historyDir As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(MainDisp).Assembly.Location), "History")
        ' The name is unique to this run, so a CSV that contains it can only come from this alarm.
        Dim unitName As String = "Tank-" & Guid.NewGuid().ToString("N")
        Directory.CreateDirectory(historyDir)
        UiThread.WithMainWindow(1, 
            Sub(f)
                channelname(0) = unitName
                OCK.Sdt.Hysct = 42
                ' Pumping for 300 ms with the alarm off lets the service first see STATUS1 without
                ' AL2, so the change that follows counts as the alarm coming on.
                UiThread.PumpUntil(Function() False, 300)
                STATUS1(0) = &H2        ' AL2 comes on
                UiThread.PumpUntil(Function() OCK.Sdt.Hysct <> 42, 3000)
                after = OCK.Sdt.Hysct
                ' After 500 ms more with AL2 still on, the counter must still be 43, so an alarm
                ' that stays on is not recorded again.
                UiThread.PumpUntil(Function() False, 500)
                afterStaying = OCK.Sdt.Hysct
            End Sub)

        Assert.Equal(43, after)
        Assert.Equal(43, afterStaying)
        ' The entry is stored under the old counter value, 42, and AlmHysCt holds the new one, 43.
        Assert.Equal(unitName, GetSetting("SHINKO LORBEVIO", "SET_Hystory", "AlmName42", ""))
        Assert.Equal(DRAROTEC.My.Resources.Resources.SubSetting_grbAlarm2, GetSetting("SHINKO LORBEVIO", "SET_Hystory", "AlmContent42", ""))
        Assert.Equal("43", GetSetting("SHINKO LORBEVIO", "SET_Hystory", "AlmHysCt", ""))
        Assert.Contains(Directory.GetFiles(historyDir, "His*.csv"), Function(p) File.ReadAllText(p).Contains(unitName))
    End Sub

    <Fact>
    Public Sub A_unit_that_stops_answering_shows_its_error_on_its_panel()
        Dim shown As Boolean
        UiThread.WithMainWindow(1, 
            Sub(f)
                ' This marks unit 0 as not answering. It is restored afterwards because the flag
                ' is module state.
                tuushinOKDsNo(0) = False
                shown = UiThread.PumpUntil(Function() UctCh(0).lblError.Visible, 3000)
                tuushinOKDsNo(0) = True
            End Sub)
        Assert.True(shown)
    End Sub

End Class
