''' <summary>
''' Windows Forms front end that reads and writes the settings of a device over a serial port, using
''' frames made of two-letter ASCII codes, fixed-width Shift_JIS text fields and single digit bytes.
''' Connecting opens the chosen COM port and asks for device information through CmdSendRec. The
''' reply fills the labels and sets vb_status, which Connected uses to decide whether the edit
''' controls are enabled. ComponentInit undoes this and closes the port on disconnect and after a
''' send throws. Reads go through CmdSendRec, which sends a sequence-numbered request and gathers a
''' fixed-length reply into vb_recdata under a deadline from Timer1; writes are one-way frames built
''' in the shared vb_senddata buffer by CmdSend, ComVCSend, ComVHSend, ComVISend and
''' btnTimeset_Click. Leave handlers reshape the text boxes into the fixed-width decimal or hex text
''' those frames copy byte for byte, and wait provides the gaps between frames by pumping messages
''' until Timer2 ticks.
''' </summary>
Public Class MainForm

#Region "初期処理"

    '' 全部のコマンド************
    Private Const COM_SLP As String = "VA"     '' SLIP WRITE
    ''' <summary>
    ''' Frames that carry these V-prefixed codes are written without reading any reply. The
    ''' G-prefixed read codes further down go through CmdSendRec, which waits for a fixed-length
    ''' answer.
    ''' </summary>
    Private Const COM_VLT As String = "VB"     '' VOLT WRITE
    Private Const COM_DAC As String = "VC"     '' DAC WRITE
    Private Const COM_AVE As String = "VE"     '' AVE WRITE
    Private Const COM_OFS As String = "VF"     '' OFFSET WRITE
    Private Const COM_GAIN As String = "VG"    '' GAIN WRITE
    Private Const COM_ANA As String = "VH"     '' ANALOG OUT
    Private Const COM_TIM As String = "VT"     '' TIME WRITE
    Private Const COM_ANC As String = "VI"     '' ANALOG CORRECT



    Private Const COM_MODE As String = "ET"    '' Mode
    Private Const COM_INIT As String = "EU"    '' Initial
    Private Const COM_INFOGET As String = "GA" '' READ INFO
    Private Const COM_DACGET As String = "GC" '' READ DAC
    Private Const COM_CONDGET As String = "GD"  '' READ Coeff
    ''' <summary>
    ''' CmdSendRec expects a 15-byte reply to this request, and btnTimeget_Click takes the 12
    ''' date-time digits that start at byte 3.
    ''' </summary>
    Private Const COM_GETTIM As String = "GT"

    ''' <summary>
    ''' Connected sets this to True and ComponentInit sets it back to False.
    ''' </summary>
    Private vbl_Connect As Boolean              '' 接続 True:接続/False:未接続
    ''' <summary>
    ''' CmdSendRec increments this once per request and sends only its low 8 bits, so the byte on
    ''' the wire wraps from 255 back to 0.
    ''' </summary>
    Private vi_SeqNo As Integer                 '' シーケンス番号
    ''' <summary>
    ''' Reply length expected by CmdSendRec for the current request; the read loop stops as soon as
    ''' this many bytes have arrived.
    ''' </summary>
    Private vi_recdata As Integer               '' 受信するデータの個数
    ''' <summary>
    ''' Set to 1 by Timer1_Tick when the reply deadline passes, or by SerialPort1_ErrorReceived.
    ''' CmdSendRec clears it before each request and ends its read loop with failure when it becomes
    ''' nonzero while no byte is waiting.
    ''' </summary>
    Private vb_error As Byte                    '' 受信時エラー 1:エラーあり/0:エラーなし
    ''' <summary>
    ''' Reply buffer, reallocated by CmdSendRec for each request with one spare element (ReDim n
    ''' gives n+1 slots). Callers read fields from index 3 onward.
    ''' </summary>
    Private vb_recdata() As Byte                '' 受信データ

    ''' <summary>
    ''' Outgoing frame buffer shared by every sender. Each sender rebuilds it before writing, so its
    ''' contents only hold until the next send.
    ''' </summary>
    Private vb_senddata() As Byte

    ''' <summary>
    ''' Handshake between wait and Timer2_Tick: wait sets it to 0 and spins until the tick sets it
    ''' to 1.
    ''' </summary>
    Private vb_wait As Byte                     '' 待ち時間　0：待ち時間継続/1：待ち時間終了


    ''' <summary>
    ''' Mode digit from the device information reply. 0 shows the measurement label, any other value
    ''' shows the adjustment label, and only 1 makes Connected enable the edit controls.
    ''' </summary>
    Private vb_status As Byte                   '' デバイスの状態

    ''' <summary>
    ''' Flow and DAC boxes in parallel order, 12 each: index = (point − 1) + (channel − 1) × 6. For
    ''' example, index 8 is point 3 of channel 2.
    ''' </summary>
    Private vctrl_flow() As TextBox             '' 制御用TextBox オブジェクト　流量
    Private vctrl_dac() As TextBox              '' 制御用TextBox オブジェクト　DAC

    ''' <summary>
    ''' Resets the controls and port, builds the box tables and fills the port list before the user
    ''' can connect.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim sPortList() As String
        Dim sCmbSelect As String
        Dim portIndex As Integer
        Call ComponentInit()

        vi_SeqNo = 0                            '' シーケンス番号
        vb_error = 0                            '' エラーなし

        ' May be empty. Only the first name returned is used for the preselection below.
        sPortList = System.IO.Ports.SerialPort.GetPortNames '' COMポート一覧取得

        ' 流量Ctrl,DAC1-6まで
        vctrl_dac = New TextBox() {txbDac1CH1, txbDac2CH1, txbDac3CH1, txbDac4CH1, txbDac5CH1, txbDac6CH1, txbDac1CH2, txbDac2CH2, txbDac3CH2, txbDac4CH2, txbDac5CH2, txbDac6CH2}
        ' The order of both arrays must match the index formula used in btnMachSetGet_Click and
        ' ComVCSend, or values would go to the wrong point or channel.
        vctrl_flow = New TextBox() {txbFlow1CH1, txbFlow2CH1, txbFlow3CH1, txbFlow4CH1, txbFlow5CH1, txbFlow6CH1, txbFlow1CH2, txbFlow2CH2, txbFlow3CH2, txbFlow4CH2, txbFlow5CH2, txbFlow6CH2}

        '' サポートポートをリストに追加
        cmbCom.MaxDropDownItems = 10
        ' The list always holds exactly COM1 to COM10, so a list index equals the port number
        ' minus 1. SerialConnect relies on this to rebuild the name.
        For portIndex = 0 To 9
            cmbCom.Items.Add("COM" & (portIndex + 1).ToString("D"))
        Next

        ''　選択ポート
        If sPortList.Length = 0 OrElse Not sPortList(0).StartsWith("COM") OrElse Not cmbCom.Items.Contains(sPortList(0)) Then
            ' When no ports are found, or the first is not one of COM1-COM10, COM1 is preselected.
            cmbCom.SelectedIndex = 0
        Else
            sCmbSelect = sPortList(0)
            ' Takes the digits after "COM": "COM5" has length 4 and gives "5", so index 4 is
            ' chosen; "COM10" gives "10", so index 9 is chosen. The Contains test above keeps
            ' names outside COM1 to COM10 out of this branch.
            If sCmbSelect.Length = 4 Then
                sCmbSelect = sCmbSelect.Substring(3, 1)
            Else
                sCmbSelect = sCmbSelect.Substring(3, 2)
            End If
            cmbCom.SelectedIndex = Int32.Parse(sCmbSelect) - 1
        End If

    End Sub
    ''' <summary>
    ''' Puts the controls back into the disconnected state and closes the port when the form goes
    ''' away.
    ''' </summary>
    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Call ComponentInit()

    End Sub

#End Region

#Region "ボタン・テキストボックス処理"

    '************************************************************************************
    '*  Subroutine  : btConnect_Click
    '*  ActionName  : 「接続」ボタン（btConnect）を押したときの処理
    '*  Date        : 4/11/01
    '*  Argument    :
    '************************************************************************************

    Private Sub btConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConnect.Click

        ' SerialConnect returns a Byte, and a nonzero value converts to True here. A result of 1,
        ' whether from a port or open failure or a failed information request, therefore resets
        ' the controls and closes the port.
        If SerialConnect(cmbCom.SelectedIndex) Then
            '接続ＮＧの場合・・・
            Call ComponentInit()
        End If

    End Sub

    '************************************************************************************
    '*  Subroutine  : btDisConn_Click
    '*  ActionName  : 「切断」ボタン（btDisConn）を押したときの処理
    '*  Date        : 4/11/01
    '*  Argument    :
    '************************************************************************************
    Private Sub btDisConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDisConn.Click

        Call ComponentInit()

    End Sub

    '************************************************************************************
    '*  Subroutine  : btnMachSetGet_Click
    '*  ActionName  : 「取得」ボタン（btnMachSetGet）を押したときの処理
    '*  Date        : 4/11/01
    '*  Argument    :
    '************************************************************************************
    Private Sub btnMachSetGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMachSetGet.Click
        Dim recdata() As Byte
        Dim resultByte As Byte
        Dim pointIndex As Byte

        ' Every device button checks the port first. A closed port resets the controls, which also
        ' disables the buttons that reach here.
        If Not SerialPort1.IsOpen Then
            MsgBox("接続されていません", , "接続")
            Call ComponentInit()
            Return
        End If

        ' CONDGET carries no channel, so a 3-byte request is sent and a 21-byte reply is awaited.
        resultByte = CmdSendRec(COM_CONDGET, 0)

        If resultByte = 0 Then
            ReDim recdata(3)
            ' After the first 3 reply bytes come six 3-byte fields in a fixed order: value CH1 at
            ' 3, value CH2 at 6, offset CH1 at 9, offset CH2 at 12, gain CH1 at 15 and gain CH2 at
            ' 18.
            Array.Copy(vb_recdata, 3, recdata, 0, 3)
            txbValueCH1.Text = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
            ReDim recdata(3)
            Array.Copy(vb_recdata, 6, recdata, 0, 3)
            txbValueCH2.Text = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
            ReDim recdata(3)
            Array.Copy(vb_recdata, 9, recdata, 0, 3)
            txbOffsetCH1.Text = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
            ReDim recdata(3)
            Array.Copy(vb_recdata, 12, recdata, 0, 3)
            txbOffsetCH2.Text = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
            ReDim recdata(3)
            Array.Copy(vb_recdata, 15, recdata, 0, 3)
            txbGainCH1.Text = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
            ReDim recdata(3)
            Array.Copy(vb_recdata, 18, recdata, 0, 3)
            txbGainCH2.Text = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
        Else
            MsgBox("機器設定の取得に失敗しました", , "接続")
            Call ComponentInit()
            Return
        End If

        ' Sends one DACGET per channel. Channel 2 is only requested after channel 1 has succeeded.
        For channelNo As Byte = 1 To 2
            resultByte = CmdSendRec(COM_DACGET, channelNo)

            If resultByte = 0 Then
                For pointIndex = 0 To 5
                    '' Flow取得
                    ReDim recdata(3)
                    ' Each point takes 6 reply bytes, flow first and then DAC. For point 5 that is
                    ' flow at 33 to 35 and DAC at 36 to 38, the end of the 39-byte reply.
                    Array.Copy(vb_recdata, 3 + (pointIndex * 6), recdata, 0, 3)
                    ' Channel 1 fills table entries 0 to 5 and channel 2 fills entries 6 to 11.
                    vctrl_flow(pointIndex + ((channelNo - 1) * 6)).Text = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
                    '' DAC取得
                    ReDim recdata(3)
                    Array.Copy(vb_recdata, 6 + (pointIndex * 6), recdata, 0, 3)
                    vctrl_dac(pointIndex + ((channelNo - 1) * 6)).Text = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)

                Next
            Else
                MsgBox("機器設定の取得に失敗しました", , "接続")
                Call ComponentInit()
                ' Leaves the loop because ComponentInit has already closed the port, so the next
                ' request could not be sent.
                Exit For
            End If
        Next

    End Sub

    '************************************************************************************
    '*  Subroutine  : btnMechSet_Click
    '*  ActionName  : 「設定」ボタン（btnMechSet）を押したときの処理
    '*  Date        : 4/11/01
    '*  Argument    :
    '************************************************************************************
    Private Sub btnMechSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMechSet.Click
        ' The same guard as the get button: with no open port, nothing is sent and the controls
        ' are reset.
        If Not SerialPort1.IsOpen Then
            MsgBox("接続されていません", , "接続")
            Call ComponentInit()
            Return
        End If

        ' Blank fields, the flow/DAC table included, become 000 because CmdSend and ComVCSend copy
        ' exactly 3 bytes per value.
        If txbValueCH1.Text = "" Then
            txbValueCH1.Text = "000"
        End If
        If txbValueCH2.Text = "" Then
            txbValueCH2.Text = "000"
        End If
        If txbOffsetCH1.Text = "" Then
            txbOffsetCH1.Text = "000"
        End If
        If txbOffsetCH2.Text = "" Then
            txbOffsetCH2.Text = "000"
        End If
        If txbGainCH1.Text = "" Then
            txbGainCH1.Text = "000"
        End If
        If txbGainCH2.Text = "" Then
            txbGainCH2.Text = "000"
        End If
        ' Concat walks the 12 flow boxes first and then the 12 DAC boxes, so every field ComVCSend
        ' reads is filled.
        For Each tableBox In vctrl_flow.Concat(vctrl_dac)
            If tableBox.Text = "" Then
                tableBox.Text = "000"
            End If
        Next
        ' Sends slope, offset and gain as three 8-byte two-channel frames, each 100 ms apart, and
        ' then the 12 flow/DAC point frames. CmdSend's return values are not checked here.
        CmdSend(COM_SLP, txbValueCH1.Text, txbValueCH2.Text)
        wait(100)
        CmdSend(COM_OFS, txbOffsetCH1.Text, txbOffsetCH2.Text)
        wait(100)
        CmdSend(COM_GAIN, txbGainCH1.Text, txbGainCH2.Text)
        wait(100)
        Call ComVCSend()

    End Sub
    '************************************************************************************
    '*  Subroutine  : btnVoltSet_Click
    '*  ActionName  : 「設定」ボタン（btnVoltSet）を押したときの処理
    '*  Date        : 4/11/01
    '*  Argument    :
    '************************************************************************************
    Private Sub btnVoltSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoltSet.Click
        If Not SerialPort1.IsOpen Then
            MsgBox("接続されていません", , "接続")
            Call ComponentInit()
            Return
        End If

        ' Blank voltage fields become "000", because CmdSend copies 3 bytes from each.
        If txbVoltCH1.Text = "" Then
            txbVoltCH1.Text = "000"
        End If
        If txbVoltCH2.Text = "" Then
            txbVoltCH2.Text = "000"
        End If

        ' Builds an 8-byte frame: "VB", 3 bytes for CH1 and 3 bytes for CH2. Only the first 3
        ' bytes of each text are used.
        CmdSend(COM_VLT, txbVoltCH1.Text, txbVoltCH2.Text)
    End Sub

    '************************************************************************************
    '*  Subroutine  : btnAnalogSet_Click
    '*  ActionName  : 「設定」ボタン（btnAnalogSet）を押したときの処理
    '*  Date        : 4/11/01
    '*  Argument    :
    '************************************************************************************
    Private Sub btnAnalogSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalogSet.Click

        Dim number As Integer
        Dim CH1Hex As String
        Dim CH2Hex As String
        Dim entry As String
        Dim negativeFlag As Byte
        ' Tracks a leading minus sign for one channel at a time; it is cleared again before CH2 is
        ' parsed.
        negativeFlag = 0
        If Not SerialPort1.IsOpen Then
            MsgBox("接続されていません", , "接続")
            Call ComponentInit()
            Return
        End If
        '最低値設定
        Try
            If txbAnalogCH1.Text = "" Then
                txbAnalogCH1.Text = "000"
                ' A blank field sends the centre code 2047, which is "7FF" in hex.
                number = 2047
            Else
                entry = txbAnalogCH1.Text
                If entry(0) = "-"c Then
                    entry = Microsoft.VisualBasic.Right(entry, entry.Length - 1)
                    negativeFlag = 1
                End If
                ' The text without its sign is parsed as hex. Non-hex text, or a lone "-" that
                ' leaves an empty string, throws and is handled by the Catch below.
                number = Convert.ToInt32(entry, 16)
                ' A magnitude above FFF resets the box and is treated as 0, so it is sent as the
                ' centre value 7FF. For example, "1000" hex is 4096, and it is sent as 7FF.
                If number > 4095 Then
                    txbAnalogCH1.Text = "000"
                    number = 0
                End If
                If negativeFlag = 1 Then number = number * -1
                ' Maps the signed value onto 0 to 4095 around 2047. The division gives a Double,
                ' and storing it back into an Integer rounds half to even. "100" hex is 256,
                ' giving 128 + 2047 = 2175 ("87F"). "1" gives 2047.5, which rounds to 2048
                ' ("800"). "FFF" gives 4094.5, which rounds to 4094 ("FFE"). "-FFF" gives −0.5,
                ' which rounds to 0 ("000").
                number = (number / 2) + 2047
            End If
            ' X3 gives at least 3 uppercase hex digits, which fills the 3-byte field ComVHSend
            ' copies.
            CH1Hex = String.Format("{0:X3}", number)
            negativeFlag = 0
            If txbAnalogCH2.Text = "" Then
                txbAnalogCH2.Text = "000"
                number = 2047
            Else
                entry = txbAnalogCH2.Text
                If entry(0) = "-"c Then
                    entry = Microsoft.VisualBasic.Right(entry, entry.Length - 1)
                    negativeFlag = 1
                End If
                number = Convert.ToInt32(entry, 16)
                If number > 4095 Then
                    txbAnalogCH2.Text = "000"
                    number = 0
                End If
                If negativeFlag = 1 Then number = number * -1
                number = (number / 2) + 2047
            End If
            CH2Hex = String.Format("{0:X3}", number)
            ' The checkbox state becomes the final byte of the frame, '0' when checked and '1'
            ' when not.
            ComVHSend(COM_ANA, CH1Hex, CH2Hex, chbAnalogSW.Checked)

        Catch ex As Exception
            'キャッチした例外の表示
            MsgBox("数値ではありません", , "エラー")
            ' Nothing is sent when parsing fails; both boxes are reset so the next press starts
            ' from valid text.
            txbAnalogCH1.Text = "000"
            txbAnalogCH2.Text = "000"
        End Try
    End Sub

    '************************************************************************************
    '*  Subroutine  : btEnd_Click
    '*  ActionName  : ボタン「btEnd」を押したときの処理
    '*  Date        : 4/11/01
    '*  Argument    :
    '************************************************************************************
    Private Sub btEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEnd.Click
        '終了処理
        If Me.SerialPort1.IsOpen Then
            ' Closing the port before closing the form. FormClosed then runs ComponentInit as
            ' well.
            Me.SerialPort1.Close()      'ポートが開かれていたら閉じる
        End If

        Me.Close()

    End Sub
    '************************************************************************************
    '*  Subroutine  : TextBox_Leave
    '*  ActionName  : TextBoxのフォーカスが外れたときに値をチェックする
    '*              : "Number"で始まる数値で値をチェックする
    '*  Date        : 4/11/01
    '*  Argument    :
    '************************************************************************************
    Private Sub TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbValueCH1.Leave,
                                                                                            txbOffsetCH1.Leave,
                                                                                            txbGainCH1.Leave,
                                                                                            txbValueCH2.Leave,
                                                                                            txbOffsetCH2.Leave,
                                                                                            txbGainCH2.Leave

        Dim number As Integer
        ' Handles the slope, offset and gain boxes, which are all treated as decimal.
        Dim thisTextBox = CType(sender, TextBox)
        Try
            If thisTextBox.Text = "" Then
                thisTextBox.Text = "000"
            Else
                ' Int32.Parse accepts decimal text with an optional sign. Anything else throws and
                ' resets the box to "000".
                number = Int32.Parse(thisTextBox.Text)
                ' Pads to at least 3 digits without cutting longer values: "7" becomes "007", "-5"
                ' becomes "-005", and "1234" stays "1234".
                thisTextBox.Text = number.ToString("000")
            End If

        Catch ex As Exception
            'キャッチした例外の表示
            MsgBox("数値ではありません", , "エラー")
            thisTextBox.Text = "000"
        End Try

    End Sub
    '************************************************************************************
    '*  Subroutine  : HEXTextBox_Leave
    '*  ActionName  : TextBoxのフォーカスが外れたときに値をチェックする
    '*              : "HEX"で始まるHEX切捨ての値で値をチェックする
    '*  Date        : 4/11/01
    '*  Argument    :
    '************************************************************************************
    Private Sub HEXTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbVoltCH2.Leave,
                                                                                            txbVoltCH1.Leave,
                                                                                            txbDac1CH1.Leave,
                                                                                            txbDac2CH1.Leave,
                                                                                            txbDac3CH1.Leave,
                                                                                            txbFlow6CH1.Leave,
                                                                                            txbDac4CH1.Leave,
                                                                                            txbDac5CH1.Leave,
                                                                                            txbFlow5CH1.Leave,
                                                                                            txbDac6CH1.Leave,
                                                                                            txbFlow1CH1.Leave,
                                                                                            txbFlow4CH1.Leave,
                                                                                            txbFlow3CH1.Leave,
                                                                                            txbDac1CH2.Leave,
                                                                                            txbDac2CH2.Leave,
                                                                                            txbDac3CH2.Leave,
                                                                                            txbFlow6CH2.Leave,
                                                                                            txbDac4CH2.Leave,
                                                                                            txbDac5CH2.Leave,
                                                                                            txbFlow4CH2.Leave,
                                                                                            txbDac6CH2.Leave,
                                                                                            txbFlow3CH2.Leave,
                                                                                            txbFlow1CH2.Leave,
                                                                                            txbFlow2CH2.Leave,
                                                                                            txbFlow2CH1.Leave,
                                                                                            txbFlow5CH2.Leave
        Dim number As Integer
        ' Handles the voltage, flow and DAC boxes, whose text is sent as 3 raw bytes.
        Dim thisTextBox = CType(sender, TextBox)

        Try
            If thisTextBox.Text = "" Then
                thisTextBox.Text = "000"
            Else
                ' Only entries shorter than 3 characters are parsed and padded. Entries of 3 or
                ' more characters are left as typed.
                If thisTextBox.Text.Length < 3 Then
                    number = Convert.ToInt32(thisTextBox.Text, 16)
                    ' For example, "a" becomes "00A" and "1f" becomes "01F".
                    thisTextBox.Text = String.Format("{0:X3}", number)
                End If
            End If

        Catch ex As Exception
            'キャッチした例外の表示
            MsgBox("異常値です", , "エラー")
            thisTextBox.Text = "000"
        End Try


    End Sub
    '************************************************************************************
    '*  Subroutine  : HEX_PlMnTextBox_Leave
    '*  ActionName  : TextBoxのフォーカスが外れたときに値をチェックする
    '*              : "HEX"で始まる正負HEX切捨ての値で値をチェックする
    '*  Date        : 4/11/01
    '*  Argument    :
    '************************************************************************************
    Private Sub HEX_PlMnTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbAnalogCH1.Leave, txbAnalogCH2.Leave, txbOffset.Leave, txbSection.Leave, txbCoeff.Leave


        Dim number As Integer
        ' Handles the signed hex boxes: the analog outputs and the offset, section and coefficient
        ' boxes.
        Dim thisTextBox = CType(sender, TextBox)
        Dim entry As String
        Dim negativeFlag As Byte
        negativeFlag = 0

        Try
            If thisTextBox.Text = "" Then
                thisTextBox.Text = "000"
            Else
                entry = thisTextBox.Text
                ' Strips a leading "-" so that Convert.ToInt32 with base 16 sees only digits; the
                ' sign is put back after formatting.
                If entry(0) = "-"c Then
                    entry = Microsoft.VisualBasic.Right(entry, entry.Length - 1)
                    negativeFlag = 1
                End If
                number = Convert.ToInt32(entry, 16)
                ' Reformats the digits as uppercase hex with at least 3 digits, so "-1f" becomes
                ' "-01F" and "1234" stays "1234".
                thisTextBox.Text = String.Format("{0:X3}", number)
                If negativeFlag = 1 Then thisTextBox.Text = "-" & thisTextBox.Text

            End If
        Catch ex As Exception
            'キャッチした例外の表示
            MsgBox("異常値です", , "エラー")
            thisTextBox.Text = "000"
        End Try

    End Sub

#End Region

#Region "関数・プロトコール"
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''
    '';''   Function        :  ComponentInit()
    '';''   Action NAME     :　各コンポーネントの中身を消す
    '';''   Date            :　20140502
    '';''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ComponentInit()

        ' Resets the form to the disconnected state: clears the device labels, re-enables port
        ' selection and Connect, disables every device control, and closes the port. It runs at
        ' load, at close, on Disconnect and after failed exchanges.
        lbDevName.Text = ""
        lbVersion.Text = ""
        lbUseTime.Text = ""
        lbStatus.Text = ""
        cmbCom.Enabled = True
        btConnect.Enabled = True
        btDisConn.Enabled = False

        txbValueCH1.Enabled = False
        txbValueCH2.Enabled = False
        txbOffsetCH1.Enabled = False
        txbOffsetCH2.Enabled = False
        txbGainCH1.Enabled = False
        txbGainCH2.Enabled = False

        txbVoltCH1.Enabled = False
        txbVoltCH2.Enabled = False
        txbAnalogCH1.Enabled = False
        txbAnalogCH2.Enabled = False

        btnMachSetGet.Enabled = False
        btnMechSet.Enabled = False
        btnVoltSet.Enabled = False
        btnAnalogSet.Enabled = False

        dtpYmd.Enabled = False
        dtpHm.Enabled = False
        btnTimeget.Enabled = False
        btnTimeset.Enabled = False

        vbl_Connect = False

        ' Closing here means every later send fails until the user connects again.
        SerialPort1.Close()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''
    '';''  Procedure     :  Connected
    '';''  ActionName  　:　デバイス制御部分を表示するなど
    '';''  Date          :  20140502
    '';''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Connected()
        ' Called only after a successful information reply. It locks port selection and enables
        ' Disconnect.
        cmbCom.Enabled = False
        btConnect.Enabled = False
        btDisConn.Enabled = True

        ' vb_status comes from the mode digit in SerialConnect. With any value other than 1, only
        ' Disconnect becomes usable.
        If vb_status = 1 Then
            txbValueCH1.Enabled = True
            txbOffsetCH1.Enabled = True
            txbValueCH2.Enabled = True
            txbOffsetCH2.Enabled = True
            txbGainCH1.Enabled = True
            txbGainCH2.Enabled = True

            txbVoltCH1.Enabled = True
            txbVoltCH2.Enabled = True
            txbAnalogCH1.Enabled = True
            txbAnalogCH2.Enabled = True

            btnMachSetGet.Enabled = True
            btnMechSet.Enabled = True
            btnVoltSet.Enabled = True
            btnAnalogSet.Enabled = True

            dtpYmd.Enabled = True
            dtpHm.Enabled = True
            btnTimeget.Enabled = True
            btnTimeset.Enabled = True

            ' Both pickers start at the PC's current time, so setting the clock without a prior
            ' read sends the current time.
            dtpYmd.Value = System.DateTime.Now
            dtpHm.Value = System.DateTime.Now

        End If

        vbl_Connect = True

    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''
    '';''  Event     :  SerialPort1_ErrorReceived
    '';''  ActionName  　:　データ受信エラー　エラーフラグを立てる
    '';''  Date          :  20140502
    '';''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub SerialPort1_ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived

        ' SerialPort raises this on a worker thread. Only a flag is set here, which the read loop
        ' in CmdSendRec checks.
        vb_error = 1

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Disabling the timer makes the deadline fire once per request; CmdSendRec sees the flag
        ' and gives up with result 1.
        Timer1.Enabled = False
        vb_error = 1

    End Sub

#Region "**シリアル送受信部**"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''
    '';''   Function        :  CmdSendRec
    '';''   Action NAME     : コマンド送信後に返信を受信
    '';''   Date            : 20140502
    '';''
    '';''   Ret value       : 0:正常
    '';''                     1:ERROR
    '';''   Argument        :
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function CmdSendRec(ByVal command As String, ByVal ch As Byte) As Byte
        ' Bytes actually written: 3 (code plus sequence byte) for most requests, and 4 for DACGET,
        ' which adds a channel digit.
        Dim sendSize As Integer = 3
        If ch = 0 Then
            ' The buffer is one element larger than the bytes sent (ReDim n gives n+1 slots), so
            ' the extra slot is never transmitted.
            ReDim vb_senddata(3)
        Else
            ReDim vb_senddata(4)
        End If
        Dim byteCommand() As Byte = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(command)
        Dim returnByte As Byte
        Dim recByteCnt As Integer
        ' Frame layout: the two code characters at 0 and 1, the sequence byte at 2, and the
        ' optional channel digit at 3.
        Array.Copy(byteCommand, 0, vb_senddata, 0, 2)
        ' Keeps only the low byte so it fits in a Byte, for example 300 becomes 44.
        vb_senddata(2) = vi_SeqNo And &HFF
        ' Turns the channel number into its ASCII digit, so 1 becomes 49 ('1') and 2 becomes 50
        ' ('2').
        If ch <> 0 Then vb_senddata(3) = ch + 48
        vi_SeqNo += 1
        ' The form takes no clicks until the reply is in, so no second exchange can start meanwhile.
        Me.Enabled = False
        Try
            ' Each known request sets its reply length, clears the error flag, arms the 500 ms
            ' deadline and writes the frame. The deadline starts before the write, so a write that
            ' stalls also counts against it.
            Select Case command
                Case COM_INFOGET
                    ' The information reply holds the name, version, mode and 8-digit use time
                    ' that SerialConnect splits up.
                    vi_recdata = 24
                    ReDim vb_recdata(vi_recdata)
                    vb_error = 0
                    recByteCnt = 0
                    Timer1.Enabled = True
                    Timer1.Interval = 500
                    SerialPort1.Write(vb_senddata, 0, sendSize)
                Case COM_CONDGET
                    '' 区切り文字も含めたサイズを設定
                    vi_recdata = 21
                    ReDim vb_recdata(vi_recdata)
                    vb_error = 0
                    recByteCnt = 0
                    Timer1.Interval = 500
                    Timer1.Enabled = True
                    SerialPort1.Write(vb_senddata, 0, sendSize)
                Case COM_DACGET
                    '' 区切り文字も含めたサイズを設定
                    vi_recdata = 39
                    ReDim vb_recdata(vi_recdata)
                    vb_error = 0
                    recByteCnt = 0
                    ' DACGET is the only request that sends the channel digit placed at byte 3.
                    sendSize = 4
                    Timer1.Interval = 500
                    Timer1.Enabled = True
                    SerialPort1.Write(vb_senddata, 0, sendSize)
                Case COM_GETTIM
                    '' 区切り文字も含めたサイズを設定
                    vi_recdata = 15
                    ReDim vb_recdata(vi_recdata)
                    vb_error = 0
                    recByteCnt = 0
                    sendSize = 3
                    Timer1.Interval = 500
                    Timer1.Enabled = True
                    SerialPort1.Write(vb_senddata, 0, sendSize)
                ' An unknown code sends nothing and skips the read loop, so the result is 1.
                Case Else
                    returnByte = &H1
            End Select

            ' Gives the device 50 ms before polling starts.
            Call wait(50)
            '' データ受信
            If returnByte = 0 Then
                Do While True
                    ' DoEvents is required here. Timer1 is a Windows Forms timer, so the Tick that
                    ' ends a stalled read only fires while messages are pumped.
                    Application.DoEvents()
                    ' The byte count converts to True whenever it is nonzero, so one byte is read
                    ' per pass while data is waiting.
                    If SerialPort1.BytesToRead Then
                        vb_recdata(recByteCnt) = CType(SerialPort1.ReadByte, Byte)
                        recByteCnt += 1
                        ' Success requires exactly vi_recdata bytes. Any extra bytes stay in the
                        ' port's input buffer for the next read.
                        If recByteCnt >= vi_recdata Then
                            returnByte = 0
                            Exit Do
                        End If
                    Else
                        ' The error flag is only checked when no byte is waiting, so a reply that
                        ' keeps arriving can finish even after the deadline has passed.
                        If vb_error Then
                            returnByte = 1
                            Exit Do
                        Else
                            ' A 1 ms sleep keeps the polling loop from spinning at full speed
                            ' between bytes.
                            System.Threading.Thread.Sleep(1)
                        End If
                    End If
                Loop
            End If

        Catch ex As Exception
            ' A write or read that throws, including on a closed port, ends the exchange with
            ' result 1.
            returnByte = 1
        End Try

        ' Stops the deadline and opens the form again on every path, the exception path included.
        Timer1.Enabled = False
        Me.Enabled = True

        Return returnByte

    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''
    '';''   Function        :  CmdSend
    '';''   Action NAME     :　コマンド送信 返信なし
    '';''   Date            :  20140502
    '';''
    '';''   Ret value       :  0:正常
    '';''                   :  1:ERROR
    '';''   Argument        :
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function CmdSend(ByVal command As String, ByVal ch1 As String, ByVal ch2 As String) As Byte
        Dim sendByteSize As Integer
        Dim returnByte As Byte = 0
        ' Nine slots, of which 5 or 8 are sent depending on the code.
        ReDim vb_senddata(8)
        Dim byteCommand() As Byte = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(command)
        Array.Copy(byteCommand, 0, vb_senddata, 0, 2)

        Select Case command

            ' 5-byte frame: the code followed by 3 bytes of ch1; ch2 is ignored.
            Case COM_AVE
                sendByteSize = 5
                Dim byteCh As Byte() = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(ch1)
                Array.Copy(byteCh, 0, vb_senddata, 2, 3)

            ' 8-byte frame: the code, 3 bytes of ch1 and 3 bytes of ch2. Each text must encode to
            ' at least 3 bytes, and any bytes beyond 3 are dropped.
            Case COM_VLT, COM_GAIN, COM_SLP, COM_OFS

                sendByteSize = 8
                Dim byteCh As Byte() = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(ch1)
                Array.Copy(byteCh, 0, vb_senddata, 2, 3)
                byteCh = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(ch2)
                Array.Copy(byteCh, 0, vb_senddata, 5, 3)

            ' Any other code shows a message and returns 1 without writing.
            Case Else
                returnByte = 1
                MsgBox("error", , "接続")

        End Select
        Try
            If returnByte = 0 Then
                ' A failed write shows a message, closes the port and disables the device controls
                ' through ComponentInit.
                SerialPort1.Write(vb_senddata, 0, sendByteSize)
            End If
        Catch ex As Exception
            '例外が起きたときの処理
            returnByte = 1
            MsgBox("コマンド送信に失敗しました", , "接続")
            Call ComponentInit()
        End Try

        Return returnByte

    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''
    '';''   Function        :  ComVCSend()
    '';''   Action NAME     :　流量とDAC一括設定コマンド送信
    '';''   Date            :  20140502
    '';''
    '';''   Argument        :
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ComVCSend()
        ' Sends 12 frames of 10 bytes, one per point per channel. Any exception stops the
        ' remaining frames and resets the connection.
        Try
            Dim pointIndex As Byte
            For channelIndex As Byte = 0 To 1
                For pointIndex = 0 To 5
                    ReDim vb_senddata(9)
                    Dim byteCommand() As Byte = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(COM_DAC)
                    Array.Copy(byteCommand, 0, vb_senddata, 0, 2)
                    ' Channel and point become ASCII digits starting at '1'. For example,
                    ' channelIndex 1 and pointIndex 2 give '2' and '3', and the values come from
                    ' table entry 8.
                    vb_senddata(2) = channelIndex + 49 'Hex31
                    vb_senddata(3) = pointIndex + 49 'Hex31
                    '' 流量値
                    Dim byteData() As Byte = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(vctrl_flow(pointIndex + (channelIndex * 6)).Text)
                    Array.Copy(byteData, 0, vb_senddata, 4, 3)
                    byteData = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(vctrl_dac(pointIndex + (channelIndex * 6)).Text)
                    Array.Copy(byteData, 0, vb_senddata, 7, 3)
                    ' The buffer has exactly 10 slots here, so the whole buffer is sent.
                    SerialPort1.Write(vb_senddata, 0, 10)
                    ' A 100 ms gap between point frames, matching the gaps btnMechSet_Click leaves
                    ' between its frames.
                    Call wait(100)
                Next
            Next
        Catch ex As Exception
            '例外が起きたときの処理
            MsgBox("コマンド送信に失敗しました", , "接続")
            Call ComponentInit()
        End Try

    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''
    '';''   Function        :  ComVHSend
    '';''   Action NAME     : VHコマンド送信
    '';''   Date            :  20140502
    '';''
    '';''   Ret value       :  0:正常
    '';''                     1:ERROR
    '';''   Argument        :
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function ComVHSend(ByVal command As String, ByVal ch1 As String, ByVal ch2 As String, ByVal sw As Boolean) As Byte

        Dim sendByteSize As Integer
        Dim returnByte As Byte = 0
        ' Nine-byte frame: the code, 3 bytes of CH1 hex, 3 bytes of CH2 hex and one switch byte.
        ' The tenth slot is not sent.
        ReDim vb_senddata(9)
        Dim byteCommand() As Byte = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(command)
        Array.Copy(byteCommand, 0, vb_senddata, 0, 2)

        sendByteSize = 9
        Dim byteCh As Byte() = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(ch1)
        Array.Copy(byteCh, 0, vb_senddata, 2, 3)
        byteCh = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(ch2)
        Array.Copy(byteCh, 0, vb_senddata, 5, 3)
        ' The switch byte is ASCII '0' for True and '1' for False.
        If sw Then
            vb_senddata(8) = 48
        Else
            vb_senddata(8) = 49
        End If

        Try
            If returnByte = 0 Then
                ' On failure the message and the reset happen here; btnAnalogSet_Click does not
                ' check the return value.
                SerialPort1.Write(vb_senddata, 0, sendByteSize)
            End If
        Catch ex As Exception
            '例外が起きたときの処理
            returnByte = 1
            MsgBox("コマンド送信に失敗しました", , "接続")
            Call ComponentInit()
        End Try

        Return returnByte

    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''
    '';''   Function        :  ComVISend
    '';''   Action NAME     : VIコマンド送信
    '';''   Date            :  20140502
    '';''
    '';''   Ret value       :  0:正常
    '';''                     1:ERROR
    '';''   Argument        :
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function ComVISend(ByVal command As String, ByVal coeff4 As String,
                               ByVal section3 As String, ByVal offset3 As String,
                               ByVal sectionSign As Boolean, ByVal offsetSign As Boolean) As Byte

        ' VI frame of 14 bytes: 2 letters, the 4-digit slope at 2-5, the intercept's sign at 6 and
        ' digits at 7-9, the offset's sign at 10 and digits at 11-13. A True sign sends '-' (45) and
        ' False sends '+' (43). coeff4 needs 4 bytes; section3 and offset3 need at least 3.
        Dim sendByteSize As Integer
        Dim returnByte As Byte = 0
        ' Fifteen slots, of which the first 14 are sent.
        ReDim vb_senddata(14)
        Dim byteCommand() As Byte = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(command)
        Array.Copy(byteCommand, 0, vb_senddata, 0, 2)

        sendByteSize = 14
        Dim byteCh As Byte() = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(coeff4)
        ' The copies take exactly 4 and 3 bytes, so longer strings are cut. btnCorrect_Click
        ' builds them with D4 and D3 formatting, which pads them to at least those lengths.
        Array.Copy(byteCh, 0, vb_senddata, 2, 4)
        byteCh = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(section3)
        Array.Copy(byteCh, 0, vb_senddata, 7, 3)
        byteCh = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(offset3)
        Array.Copy(byteCh, 0, vb_senddata, 11, 3)
        If sectionSign Then
            vb_senddata(6) = 45
        Else
            vb_senddata(6) = 43
        End If
        If offsetSign Then
            vb_senddata(10) = 45
        Else
            vb_senddata(10) = 43
        End If
        Try
            If returnByte = 0 Then
                SerialPort1.Write(vb_senddata, 0, sendByteSize)
            End If
        Catch ex As Exception
            '例外が起きたときの処理
            returnByte = 1
            MsgBox("コマンド送信に失敗しました", , "接続")
            Call ComponentInit()
        End Try

        Return returnByte

    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''
    '';''　Function    :  SerialConnect
    '';''　Action NAME : 「接続」ボタン（btConnect）が押されたときの処理
    '';''　Date        :  20140502
    '';''
    '';''   Ret value       :  0:Connect 成功
    '';''                     1:Connect ERROR
    '';''   Argument        : ポート番号
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function SerialConnect(ByVal comNo As Integer) As Byte

        ' Rebuilds the port name from the list index, so index 0 gives "COM1". This relies on the
        ' fixed COM1 to COM10 list.
        Dim sComNo As String = "COM" & (comNo + 1).ToString("D")
        Dim sDevMode As String
        Dim sDevName As String
        Dim sDevVersion As String
        Dim recdata() As Byte 'テンポラリー変数
        Dim useTimeDigits As Integer
        Dim digitIndex As Integer
        Dim useTimeStart As Integer
        Dim resultByte As Byte = 0

        Try
            '' ポートがすでに開かれていないことを確認
            If Not SerialPort1.IsOpen Then
                SerialPort1.PortName = sComNo
                SerialPort1.Open()
                resultByte = 0
            End If

            '' デバイス情報取得
            If resultByte = 0 Then
                ' Success of the information request is what counts as connected. A failed request
                ' shows a message and returns 1, and the caller then closes the port.
                resultByte = CmdSendRec(COM_INFOGET, 0)

                '' デバイス情報取得 受信データ分解してテキストボックスに格納
                If resultByte = 0 Then
                    '' デバイス名
                    ReDim recdata(8)
                    ' Reply layout after the first 3 bytes: 8 bytes of name at 3, 4 bytes of
                    ' version at 11, one mode digit at 15, and 8 use-time digits at 16 to 23.
                    Array.Copy(vb_recdata, 3, recdata, 0, 8)
                    sDevName = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
                    lbDevName.Text = sDevName
                    '' ファームウェアバージョン
                    ReDim recdata(4)
                    Array.Copy(vb_recdata, 11, recdata, 0, 4)
                    sDevVersion = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
                    lbVersion.Text = "Ver" + sDevVersion

                    '' status(Mode)
                    ReDim recdata(1)
                    Array.Copy(vb_recdata, 15, recdata, 0, 1)
                    sDevMode = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
                    ' The mode byte must be a decimal digit. Anything else throws, which is caught
                    ' below and makes the result 1.
                    vb_status = Int32.Parse(sDevMode)
                    If vb_status = 0 Then
                        lbStatus.Text = "測定モード"
                    Else
                        lbStatus.Text = "調整モード"
                    End If


                    '' 使用時間 値が入っているデータを探す
                    useTimeStart = 16
                    useTimeDigits = 8
                    For digitIndex = 0 To 7
                        ' (useTimeStart)バイト目は'0'か
                        If vb_recdata(useTimeStart) = &H30 Then
                            useTimeStart = useTimeStart + 1
                            useTimeDigits = useTimeDigits - 1
                        Else
                            Exit For
                        End If
                    Next

                    ' When all 8 digits are '0', useTimeDigits reaches 0, so recdata becomes an
                    ' empty array and only the unit text is shown.
                    ReDim recdata(useTimeDigits - 1)
                    Array.Copy(vb_recdata, useTimeStart, recdata, 0, useTimeDigits)
                    lbUseTime.Text = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata) + "分"


                    ' Enabling the controls happens only after every field has been parsed, so a
                    ' parse failure leaves them disabled.
                    Call Connected()

                Else
                    MsgBox("接続に失敗しました", , "接続")
                End If
            End If

        Catch ex As Exception
            ' Any exception, whether from opening the port, the mode digit or the array copies, is
            ' reported here with result 1.
            MsgBox("接続に失敗しました", , "接続")
            resultByte = 1
        End Try

        Return resultByte

    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''
    '';''   Function        :  wait(wait Count)
    '';''   Action NAME     : waitコマンド
    '';''   Date            :  20140502
    '';''   Argument        : Count : wait数　1=1mS
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub wait(ByVal cnt As Integer)

        ' The interval is in milliseconds and must be positive for the Windows Forms timer.
        ' Callers pass 50 or 100.
        Timer2.Interval = cnt
        Timer2.Enabled = True
        vb_wait = 0
        ' DoEvents keeps messages flowing so that Timer2's tick can arrive. Other events,
        ' including clicks on an enabled form, can also run during the pause.
        Do Until vb_wait = 1
            Application.DoEvents()
        Loop

    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '';''  Event     :  Timer2_Tick
    '';''  ActionName  　:　wait
    '';''  Date          :  20181124
    '';''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        ' Disabling the timer makes each wait a one-shot; the tick then releases the loop in wait.
        Timer2.Enabled = False
        vb_wait = 1

    End Sub
    '************************************************************************************
    '*  Subroutine  : btnTimeset_Click
    '*  ActionName  : 「設定」ボタン（btnTimeset）を押したときの処理
    '*  Date        : 4/11/01
    '*  Argument    :
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub btnTimeset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeset.Click

        ' Builds "VT" plus six date digits (yyMMdd) and six time digits (HHmm followed by a
        ' literal "00"), 14 bytes in all. Seconds are always sent as zero, and no sequence byte is
        ' included.
        Dim TimeCommand As String = COM_TIM

        TimeCommand = TimeCommand & Format(dtpYmd.Value, "yyMMdd")
        TimeCommand = TimeCommand & Format(dtpHm.Value, "HHmm00")
        vb_senddata = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(TimeCommand)

        Try
            ' The encoded string is exactly 14 bytes, so the whole command is sent. A failed write
            ' resets the connection.
            SerialPort1.Write(vb_senddata, 0, 14)
        Catch ex As Exception
            '例外が起きたときの処理
            MsgBox("コマンド送信に失敗しました", , "接続")
            Call ComponentInit()
        End Try

    End Sub

    '************************************************************************************
    '*  Subroutine  : btnTimeget_Click
    '*  ActionName  : 「確認」ボタン（btnTimeget）を押したときの処理
    '*  Date        : 4/11/01
    '*  Argument    :
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub btnTimeget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeget.Click
        Dim recdata() As Byte
        Dim resultByte As Byte
        Dim timeDigits As String
        Dim calendar As String
        Dim isValidDate As Boolean
        Dim deviceTime As Date

        ' 機器のシステム時刻を読み込む
        resultByte = CmdSendRec(COM_GETTIM, 0)
        ' Without an open port, the write inside CmdSendRec throws and the result is 1, so the
        ' same failure message is shown.
        If resultByte = 0 Then
            ' 機器の時刻を読み込み、デバイスの時刻をフォームに反映する
            ReDim recdata(11)
            ' The 12 digits at bytes 3 to 14 are the two-digit year, month, day, hour, minute and
            ' second.
            Array.Copy(vb_recdata, 3, recdata, 0, 12)
            ' Prefixing "20" gives a 14-character yyyyMMddHHmmss string.
            timeDigits = "20" + System.Text.Encoding.GetEncoding("Shift_JIS").GetString(recdata)
            calendar = timeDigits
            ' The inserts run from right to left, so the earlier positions stay valid. The result
            ' is yyyy/MM/dd HH:mm:ss.
            calendar = calendar.Insert(12, ":")
            calendar = calendar.Insert(10, ":")
            calendar = calendar.Insert(8, " ")
            calendar = calendar.Insert(6, "/")
            calendar = calendar.Insert(4, "/")
            '' IsDate でカレンダー上の日時かどうかをチェック
            isValidDate = IsDate(calendar)
            ' IsDate rejects values that are not on the calendar, such as month 13 or hour 25,
            ' before ParseExact is tried.
            If isValidDate Then
                ' ParseExact reads the unpunctuated digit string. Both pickers get the same value;
                ' one shows the date and the other the hour and minute.
                deviceTime = Date.ParseExact(timeDigits, "yyyyMMddHHmmss", Nothing)
                dtpYmd.Value = deviceTime
                dtpHm.Value = deviceTime
            Else
                MsgBox("日時が異常です。再設定してください。", , "エラー")
            End If
        Else
            ' A timeout, serial error or closed port all end here, and the controls are left as
            ' they are.
            MsgBox("接続に失敗しました", , "接続")
        End If

    End Sub

    '************************************************************************************
    '*  Subroutine  : btnCorrect_Click
    '*  ActionName  : 「設定」ボタン（btnCorrect）を押したときの処理
    '*  Date        : 4/11/01
    '*  Argument    :
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub btnCorrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCorrect.Click

        Dim number As Integer
        Dim coeff4 As String
        Dim section3 As String
        Dim offset3 As String
        Dim entry As String
        Dim negativeFlag As Byte
        Dim sectionSign As Boolean
        Dim offsetSign As Boolean
        negativeFlag = 0
        ' Same guard as the other device buttons: with no open port, nothing is sent.
        If Not SerialPort1.IsOpen Then
            MsgBox("接続されていません", , "接続")
            Call ComponentInit()
            Return
        End If
        '最低値設定
        Try
            If txbCoeff.Text = "" Then
                ' A blank coefficient means 1.
                txbCoeff.Text = "0001"
                number = 1
            Else
                entry = txbCoeff.Text
                If entry(0) = "-"c Then
                    ' A negative coefficient is replaced by 1, so a minus sign is never sent for
                    ' it.
                    entry = "0001"
                End If
                ' Decimal parsing; non-numeric text throws, and the Catch resets all three boxes
                ' without sending anything.
                number = Int32.Parse(entry)
                ' Values are capped at 1999, so D4 always gives 4 characters for them.
                If number > 1999 Then
                    txbCoeff.Text = "1999"
                    number = 1999
                End If
            End If
            ' D4 pads with zeros, so 5 becomes "0005".
            coeff4 = number.ToString("D4")
            '最低値設定
            If txbSection.Text = "" Then
                txbSection.Text = "000"
                number = 0
            Else
                entry = txbSection.Text
                ' The sign is carried separately as sectionSign, and only the magnitude goes into
                ' the 3 digits.
                If entry(0) = "-"c Then
                    entry = Microsoft.VisualBasic.Right(entry, entry.Length - 1)
                    negativeFlag = 1
                End If
                number = Int32.Parse(entry)
                ' The magnitude is capped at 999 and the box shows the capped value with its sign.
                ' For example, "-1234" is sent as '-' and "999".
                If number > 999 Then
                    txbSection.Text = "999"
                    If negativeFlag = 1 Then txbSection.Text = "-999"
                    number = 999
                End If
                ' A blank field skips this, so the sign keeps its default of False and '+' is sent
                ' with 000.
                sectionSign = False
                If negativeFlag = 1 Then sectionSign = True
            End If
            ' D3 pads with zeros, so 7 becomes "007".
            section3 = number.ToString("D3")
            negativeFlag = 0
            If txbOffset.Text = "" Then
                txbOffset.Text = "000"
                number = 0
            Else
                entry = txbOffset.Text
                If entry(0) = "-"c Then
                    entry = Microsoft.VisualBasic.Right(entry, entry.Length - 1)
                    negativeFlag = 1
                End If
                number = Int32.Parse(entry)
                If number > 999 Then
                    txbOffset.Text = "999"
                    If negativeFlag = 1 Then txbOffset.Text = "-999"
                    number = 999
                End If
                offsetSign = False
                If negativeFlag = 1 Then offsetSign = True
            End If
            offset3 = number.ToString("D3")
            ' The offset follows the same sign and capping rules as the section above. One 14-byte
            ' VI frame is sent with no reply read.
            ComVISend(COM_ANC, coeff4, section3, offset3, sectionSign, offsetSign)

        Catch ex As Exception
            'キャッチした例外の表示
            MsgBox("数値ではありません", , "エラー")
            ' After a parse failure, all three boxes return to their defaults, so the next press
            ' sends a valid frame.
            txbCoeff.Text = "0001"
            txbSection.Text = "000"
            txbOffset.Text = "000"
        End Try
    End Sub

#End Region


#End Region


End Class
