''' <summary>
''' Sizes a progress bar for a pending read or set operation when the form loads. The load handler
''' takes its caption and message text from resources and resets WaitBar to 0. It then picks
''' WaitBar.Maximum from CommState, KmkSet, the NewOrOld flags and the controller index fields
''' kmkneedsetdaisu and kmkneedreaddaisu. Wherever a NewOrOld flag is consulted, True gives the
''' larger count. Only the bar's range is set here; nothing in this class advances it.
''' </summary>
Public Class SubReadDisp

    Private Sub SubReadDisp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Used only by the all-controller set path with more than one controller, where the
        ' per-controller counts are summed.
        Dim stepTotal As Integer = 0

        ' Caption and message come from My.Resources, so they follow the resource culture in use.
        Me.Text = My.Resources.ReadDisp_000_formReadDisp

        Me.lblMsg.Text = My.Resources.ReadDisp_002_lblMsg
        ' Start empty. Maximum is replaced below, and Value must stay within it.
        Me.WaitBar.Value = 0

        ' Every path below assigns Maximum exactly once, so the bar never keeps its designer
        ' range.
        Select Case CommState
            Case CState.DOALLSET
                If allchannelset = True Then
                    ' With one controller only NewOrOld(0) is checked, which gives the same result
                    ' as the loop.
                    If ConnectNo = 1 Then
                        '先頭の局
                        If NewOrOld(0) = True Then
                            'NewTypeなら
                            WaitBar.Maximum = 45
                        Else
                            WaitBar.Maximum = 26
                        End If
                    Else
                        'それ以外
                        For i As Integer = 0 To ConnectNo - 1
                            ' Reads NewOrOld at indices 0 to ConnectNo - 1, so the array needs at
                            ' least ConnectNo entries. A ConnectNo of 0 skips the loop and leaves
                            ' Maximum at 0.
                            If NewOrOld(i) = True Then
                                'NewTypeなら
                                stepTotal += 45
                            Else
                                stepTotal += 26
                            End If
                        Next
                        ' For three controllers flagged True, False, True, the total is 45 + 26 +
                        ' 45 = 116.
                        WaitBar.Maximum = stepTotal
                    End If
                Else
                    ' A single-controller set uses the new/old flag at index kmkneedsetdaisu.
                    If NewOrOld(kmkneedsetdaisu) Then
                        'NewTypeなら
                        WaitBar.Maximum = 45
                    Else
                        WaitBar.Maximum = 26
                    End If
                End If
            ' Unlike the all-set path, all-read sizes the bar from the single controller at
            ' kmkneedreaddaisu, with no sum.
            Case CState.DOALLREAD
                If NewOrOld(kmkneedreaddaisu) Then
                    'NewTypeなら
                    WaitBar.Maximum = 45
                Else
                    WaitBar.Maximum = 26
                End If
            Case CState.DOSET
                ' Only items 49 and 1 depend on the new/old flag; items 5 and 6 share 4 steps, and
                ' 7 and 8 share 2.
                Select Case KmkSet
                    Case 49
                        If NewOrOld(kmkneedsetdaisu) Then
                            'NewTypeなら
                            WaitBar.Maximum = 45
                        Else
                            WaitBar.Maximum = 26
                        End If
                    Case 5, 6
                        WaitBar.Maximum = 4
                    Case 7, 8
                        WaitBar.Maximum = 2
                    Case 1
                        If NewOrOld(kmkneedsetdaisu) Then
                            'NewTypeなら
                            WaitBar.Maximum = 12
                        Else
                            WaitBar.Maximum = 8
                        End If
                    Case Else
                        WaitBar.Maximum = 1
                End Select
            Case CState.DOREAD
                Select Case KmkSet
                    Case 49
                        ' Here the size follows AdrNo_all rather than a fixed 45. An AdrNo_all
                        ' below 10 would give a negative Maximum, which the ProgressBar setter
                        ' rejects with an exception.
                        If NewOrOld(kmkneedreaddaisu) Then
                            'NewTypeなら
                            WaitBar.Maximum = AdrNo_all - 10
                        Else
                            WaitBar.Maximum = 24
                        End If
                    Case 5, 6
                        WaitBar.Maximum = 4
                    Case 7, 8
                        WaitBar.Maximum = 2
                    Case 1
                        If NewOrOld(kmkneedreaddaisu) Then
                            'NewTypeなら
                            WaitBar.Maximum = 12
                        Else
                            WaitBar.Maximum = 8
                        End If
                    Case Else
                        ' Unlisted items give 2 here when reading, but 1 in the set and other
                        ' branches.
                        WaitBar.Maximum = 2
                End Select
            ' Same values as DOSET, except the new/old flag is taken from kmkneedreaddaisu instead
            ' of kmkneedsetdaisu.
            Case Else
                ' Reached for any CommState other than the four named states.
                Select Case KmkSet
                    Case 49
                        If NewOrOld(kmkneedreaddaisu) Then
                            'NewTypeなら
                            WaitBar.Maximum = 45
                        Else
                            WaitBar.Maximum = 26
                        End If
                    Case 5, 6
                        WaitBar.Maximum = 4
                    Case 7, 8
                        WaitBar.Maximum = 2
                    Case 1
                        If NewOrOld(kmkneedreaddaisu) Then
                            'NewTypeなら
                            WaitBar.Maximum = 12
                        Else
                            WaitBar.Maximum = 8
                        End If
                    Case Else
                        WaitBar.Maximum = 1
                End Select
        End Select
    End Sub
End Class
