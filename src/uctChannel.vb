''' <summary>
''' A user control that shows one measurement channel: a group box caption, a unit, the measured
''' value (PV) and alarm values, plus alarm, hold and error indicators. Each text property setter
''' stores the value in the grbchan structure and then writes it to its control through a helper
''' that moves the write onto the control's thread when needed. Each getter first copies the
''' control's current text into grbchan and then returns it. UctChannelStatus takes a bit field that
''' decides which alarm, hold and error labels are visible.
''' </summary>
Public Class uctchannel

    ''' <summary>
    ''' Backing store for UctChannelStatus. Bits &amp;H1, &amp;H2 and &amp;H4 show alarms 1 to 3,
    ''' &amp;H8 the overall alarm, &amp;H10 the hold label and &amp;H20 the error message.
    ''' </summary>
    Public uctchannelStat As Short

    ''' <summary>
    ''' Holds the most recent text set on, or read from, each label.
    ''' </summary>
    Structure GRBCHAN_PARA
        Dim grbChannel As String        'チャンネルテキスト
        Dim lbltani As String        '単位
        Dim lblPV As String        'PV
        Dim lbla1val As String        '警報1値 
        Dim lbla2val As String        '警報2値
        Dim lbla3val As String        '警報3値
        Dim lbla4val As String        '警報全体値
        Dim lblA1 As String       '警報1
        Dim lblA2 As String       '警報2
        Dim lblA3 As String       '警報3
        Dim lblA4 As String       '警報全体
        Dim lblHOLD As String          'HOLD
    End Structure
    Public grbchan As GRBCHAN_PARA

    ''' <summary>
    ''' Has the same signature as the *_txt helpers, so each helper can wrap itself and be re-run
    ''' through Invoke.
    ''' </summary>
    Public Delegate Sub AddTxtCallBack(ByVal [text] As String)
    '*************************************************************
    ' チャンネル番号
    '*************************************************************
    Public Property grbChannel_Text() As String
        Get
            ' Refreshes the cached field from the control, so the getter reports what is on screen
            ' even if the text was changed directly.
            grbchan.grbChannel = channelgrb.Text

            Return grbchan.grbChannel
        End Get
        Set(ByVal value As String)
            grbchan.grbChannel = value

            grbChannel_txt(value)
        End Set
    End Property

    Private Sub grbChannel_txt(ByVal [text] As String)

        ' Called off the UI thread, Me.Invoke runs this same method synchronously on the control's
        ' thread. There InvokeRequired is False and the Else branch assigns the text.
        If Me.channelgrb.InvokeRequired Then
            Dim x As New AddTxtCallBack(AddressOf grbChannel_txt)
            Me.Invoke(x, New Object() {(text)})
        Else
            Me.channelgrb.Text = text
        End If
    End Sub

    '*************************************************************
    ' チャンネル単位
    '*************************************************************
    Public Property tanilbl_Text() As String
        Get
            grbchan.lbltani = tanilbl.Text

            Return grbchan.lbltani
        End Get
        Set(ByVal value As String)
            grbchan.lbltani = value

            tanilbl_txt(value)
        End Set
    End Property

    Private Sub tanilbl_txt(ByVal [text] As String)

        ' Tests the group box rather than tanilbl; the label is written on whatever thread that
        ' test leads to.
        If Me.channelgrb.InvokeRequired Then
            Dim x As New AddTxtCallBack(AddressOf tanilbl_txt)
            Me.Invoke(x, New Object() {(text)})
        Else
            Me.tanilbl.Text = text
        End If
    End Sub

    '*************************************************************
    ' 測定値
    '*************************************************************
    Private Sub lblPV_txt(ByVal [text] As String)

        If Me.lblPV.InvokeRequired Then
            Dim x As New AddTxtCallBack(AddressOf lblPV_txt)
            Me.Invoke(x, New Object() {(text)})
        Else
            Me.lblPV.Text = text
        End If
    End Sub
    Public Property lblPV_Text() As String
        Get
            grbchan.lblPV = lblPV.Text

            Return grbchan.lblPV
        End Get
        Set(ByVal value As String)
            grbchan.lblPV = value

            lblPV_txt(value)
        End Set
    End Property


    '*************************************************************
    ' 警報1
    '*************************************************************
    Private Sub lbla1val_txt(ByVal [text] As String)

        If Me.lbla1val.InvokeRequired Then
            Dim x As New AddTxtCallBack(AddressOf lbla1val_txt)
            Me.Invoke(x, New Object() {(text)})
        Else
            Me.lbla1val.Text = text
        End If
    End Sub
    Public Property lbla1val_Text() As String
        Get
            grbchan.lbla1val = lbla1val.Text

            Return grbchan.lbla1val
        End Get
        Set(ByVal value As String)
            grbchan.lbla1val = value

            lbla1val_txt(value)
        End Set
    End Property
    ''' <summary>
    ''' Typed as String, so a set such as "True" or "False" is converted to Boolean, and the get
    ''' returns the Boolean as a string.
    ''' </summary>
    Public Property lbla4_Visible() As String
        Get
            Return lbla4.Visible
        End Get
        Set(ByVal value As String)
            ' The overall alarm label and its value are shown or hidden together. The next
            ' UctChannelStatus set overrides this through bit &H8.
            lbla4.Visible = value
            lbla4val.Visible = value
        End Set
    End Property

    Private Sub lbla2val_txt(ByVal [text] As String)

        If Me.lbla2val.InvokeRequired Then
            Dim x As New AddTxtCallBack(AddressOf lbla2val_txt)
            Me.Invoke(x, New Object() {(text)})
        Else
            Me.lbla2val.Text = text
        End If
    End Sub
    Public Property lbla2val_Text() As String
        Get
            grbchan.lbla2val = lbla2val.Text

            Return grbchan.lbla2val
        End Get
        Set(ByVal value As String)
            grbchan.lbla2val = value

            lbla2val_txt(value)
        End Set
    End Property

    '*************************************************************
    ' 警報3
    '*************************************************************
    Private Sub lbla3val_txt(ByVal [text] As String)

        If Me.lbla3val.InvokeRequired Then
            Dim x As New AddTxtCallBack(AddressOf lbla3val_txt)
            Me.Invoke(x, New Object() {(text)})
        Else
            Me.lbla3val.Text = text
        End If
    End Sub
    Public Property lbla3val_Text() As String
        Get
            grbchan.lbla3val = lbla3val.Text

            Return grbchan.lbla3val
        End Get
        Set(ByVal value As String)
            grbchan.lbla3val = value

            lbla3val_txt(value)
        End Set
    End Property

    '*************************************************************
    ' 警報4
    '*************************************************************
    Private Sub lbla4val_txt(ByVal [text] As String)

        If Me.lbla4val.InvokeRequired Then
            Dim x As New AddTxtCallBack(AddressOf lbla4val_txt)
            Me.Invoke(x, New Object() {(text)})
        Else
            Me.lbla4val.Text = text
        End If
    End Sub
    Public Property lbla4val_Text() As String
        Get
            grbchan.lbla4val = lbla4val.Text

            Return grbchan.lbla4val
        End Get
        Set(ByVal value As String)
            grbchan.lbla4val = value

            lbla4val_txt(value)
        End Set
    End Property

#Region "プロパティ強化（）"
    ''' <summary>
    ''' SHのCom異常表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ErrorDisp(ByVal isShown As Boolean)
        ' The message text is reassigned from resources on every call, whether it is being shown
        ' or hidden.
        lblError.Text = My.Resources.msg008
        lblError.Visible = isShown
    End Sub

    Public Property UctChannelStatus() As Short
        Get
            Return uctchannelStat
        End Get
        Set(ByVal Value As Short)

            ' Only the low four alarm bits of the old status survive; the hold and error bits come
            ' from Value alone. Stored &H13 (alarms 1 and 2, hold), then Value = &H04: &H13 And
            ' &HF = &H03, Or &H04 = &H07. Alarms 1 to 3 show and hold hides. A set can add alarm
            ' bits but never clear them.
            uctchannelStat = CShort(uctchannelStat And &HF)
            uctchannelStat = uctchannelStat Or Value

            ' Bit &H20 shows the resource error message.
            If (uctchannelStat And &H20) <> 0 Then
                ErrorDisp(True)       'hold時SH通信Error
            Else
                ErrorDisp(False)
            End If

            ' Bit &H10 shows the HOLD label.
            If (uctchannelStat And &H10) <> 0 Then
                lblhold.Visible = True
            Else
                lblhold.Visible = False
            End If
            ' Bit &H8 shows the overall alarm label with its value. This matches what
            ' lbla4_Visible does.
            If (uctchannelStat And &H8) <> 0 Then
                lbla4.Visible = True
                lbla4val.Visible = True
            Else
                lbla4.Visible = False
                lbla4val.Visible = False
            End If
            ' Bits &H1, &H2 and &H4 each toggle one alarm label together with its value label.
            If (uctchannelStat And &H1) <> 0 Then
                lbla1.Visible = True
                lbla1val.Visible = True
            Else
                lbla1.Visible = False
                lbla1val.Visible = False
            End If
            If (uctchannelStat And &H2) <> 0 Then
                lbla2.Visible = True
                lbla2val.Visible = True
            Else
                lbla2.Visible = False
                lbla2val.Visible = False
            End If
            If (uctchannelStat And &H4) <> 0 Then
                lbla3.Visible = True
                lbla3val.Visible = True
            Else
                lbla3.Visible = False
                lbla3val.Visible = False
            End If
        End Set
    End Property

#End Region

End Class
