' The screens open with their texts from My.Resources, their icons from their .resx files and
' the settings screen's images from Image\ beside the program.
Public Class ResourcesTests

    ' One demo channel, as Header.Main sets it up when Demo is chosen.
    Private Shared Sub DemoChannel()
        path = Application.StartupPath
        ConnectNo = 1 : SettingChanNoSelect = 0 : DemoFlg = True : NewOrOld(0) = True
        channelname(0) = "CH0"      ' as the main window's load names it
        ' The settings screen's lists are module state, filled by its first Load.
        SubsettingFormLoaded = False : FIXArr.Clear() : FIXcmbArr.Clear() : ListStrName.Clear() : FIXArrName.Clear()
        ReDim OCK.UDS(0), OCK.SHI(0)
        KatameChk()
        ParaChk()
    End Sub

    Private Shared Function Find(f As Form, name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    <Fact>
    Public Sub Settings_screen_opens_with_its_texts_and_images()
        UiThread.Run(
            Sub()
                DemoChannel()
                Dim f As New SubSetting
                Try
                    f.Show()    ' its Load reads the eight Image\ files; one missing stops the lists short
                    Assert.Equal(4, f.lstDisplay1MoveImage.Count)
                    Assert.Equal(4, f.lstDisplay1LeaveImage.Count)
                    Assert.NotNull(f.Icon)
                    For Each b In {"btnAlarmDisplay", "btnInputDisplay", "btnTransDisplay", "btnOtherDisplay"}
                        Assert.NotNull(CType(Find(f, b), Button).Image)
                        Assert.NotEmpty(Find(f, b).Text.Trim())
                    Next
                    Assert.NotEmpty(f.Text)
                    Assert.NotEmpty(f.AT_cmbInputName.Text)
                    Assert.NotEmpty(Find(f, "grbAlarm1").Text)
                    Assert.Equal(36, f.AT_cmbInput.Items.Count)   ' the demo unit's list
                    Assert.Equal(6, f.AT_cmbA4.Items.Count)
                    Assert.All(f.AT_cmbInput.Items.Cast(Of Object), Sub(s) Assert.False(String.IsNullOrEmpty(CStr(s))))
                Finally
                    f.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Unit_screen_opens_with_its_texts_and_icon()
        UiThread.Run(
            Sub()
                DemoChannel()
                Dim f As New SubTani
                Try
                    f.Show()
                    Assert.NotNull(f.Icon)
                    Assert.NotEmpty(f.Text)
                    Assert.NotEmpty(f.GroupBox1.Text)
                    Assert.NotEmpty(f.button1.Text)
                Finally
                    f.Close()
                End Try
            End Sub)
    End Sub

End Class
