' Restores serial-port, network, send and display settings from one saved string onto the controls
' of the sendAutoParity and wordWaveform forms. loadConfig cuts the text into records at each
' ":=End" and cuts each record at ":=", then reads values from index 1 onward, so a record's
' leading label is ignored. Records map to controls by position alone, from 0 to 40, so the text
' must list them in exactly this order.
Imports obtaLia.sendAutoParity
Public Class configInfo


    Sub exportConfig(ByVal strC As String)


    End Sub

    ''' <summary>
    ''' Nothing is checked. A string with fewer than 41 records, a record with fewer fields than are
    ''' read, or a flag CBool cannot convert will throw, and any controls set before the failing
    ''' record keep their new values.
    ''' </summary>
    Sub loadConfig(ByVal strC As String)
        ' For example, "COM:=COM3:=End" splits into "COM:=COM3" and "". The first of these splits
        ' into "COM" and "COM3", so the port box gets COM3.
        Dim xCOMConfig = Split(strC, ":=End")  '--20101122更新
        Dim xCOMCONIG1 = Split(xCOMConfig(0), ":=")
        sendAutoParity.cbxComName.Text = xCOMCONIG1(1)
        Dim xCOMCONIG2 = Split(xCOMConfig(1), ":=")
        sendAutoParity.cbxBoudRate.Text = xCOMCONIG2(1)
        Dim xCOMCONIG3 = Split(xCOMConfig(2), ":=")
        sendAutoParity.cbxDataBits.Text = xCOMCONIG3(1)
        Dim xCOMCONIG4 = Split(xCOMConfig(3), ":=")
        sendAutoParity.cbxParityBits.Text = xCOMCONIG4(1)
        Dim xCOMCONIG5 = Split(xCOMConfig(4), ":=")
        sendAutoParity.cbxStopBits.Text = xCOMCONIG5(1)
        ' Record 5 holds the auto-CR flag. When it splits into at least nine parts, it also holds
        ' seven waveform settings at indices 2 to 8. A shorter record leaves the waveform form
        ' unchanged, so text without those values still loads.
        Dim xCOMCONIG6 = Split(xCOMConfig(5), ":=")
        sendAutoParity.chxAutoCr.Checked = CBool(xCOMCONIG6(1))
        If xCOMCONIG6.Length >= 9 Then
            wordWaveform.txtXInterval.Text = xCOMCONIG6(2)
            wordWaveform.txtYInterval.Text = xCOMCONIG6(3)
            wordWaveform.txtYMinValue.Text = xCOMCONIG6(4)
            wordWaveform.txtYWidth.Text = xCOMCONIG6(5)
            wordWaveform.chxAutoZoom.Checked = CBool(xCOMCONIG6(6))
            wordWaveform.chxClearGrid.Checked = CBool(xCOMCONIG6(7))
            wordWaveform.chkValueAsLable.Checked = CBool(xCOMCONIG6(8))
        End If

        Dim xCOMCONIG7 = Split(xCOMConfig(6), ":=")
        sendAutoParity.chxSendDisplay.Checked = CBool(xCOMCONIG7(1))

        Dim xCOMCONIG8 = Split(xCOMConfig(7), ":=")
        sendAutoParity.chxCloseTime.Checked = CBool(xCOMCONIG8(1))

        Dim xCOMCONIG9 = Split(xCOMConfig(8), ":=")
        sendAutoParity.chxCloseDate.Checked = CBool(xCOMCONIG9(1))

        Dim xCOMCONIG10 = Split(xCOMConfig(9), ":=")
        sendAutoParity.chxOnlyDataDisplay.Checked = CBool(xCOMCONIG10(1))

        ' Records 10 to 15 fill the first send slot in a fixed field order, and records 16 to 21
        ' and 22 to 27 repeat that order for slots 2 and 3.
        Dim xCOMCONIG11 = Split(xCOMConfig(10), ":=")
        sendAutoParity.chxHexSend1.Checked = CBool(xCOMCONIG11(1))

        Dim xCOMCONIG12 = Split(xCOMConfig(11), ":=")
        sendAutoParity.txtTimerSend1.Text = xCOMCONIG12(1)

        Dim xCOMCONIG13 = Split(xCOMConfig(12), ":=")
        sendAutoParity.btnParitySum1.Text = xCOMCONIG13(1)

        Dim xCOMCONIG14 = Split(xCOMConfig(13), ":=")
        sendAutoParity.txtSendData1.Text = xCOMCONIG14(1)

        Dim xCOMCONIG15 = Split(xCOMConfig(14), ":=")
        sendAutoParity.txtAutoAddByteNum1.Text = xCOMCONIG15(1)

        Dim xCOMCONIG16 = Split(xCOMConfig(15), ":=")
        sendAutoParity.txtAutoAddValue1.Text = xCOMCONIG16(1)

        Dim xCOMCONIG17 = Split(xCOMConfig(16), ":=")
        sendAutoParity.chxHexSend2.Checked = CBool(xCOMCONIG17(1))

        Dim xCOMCONIG18 = Split(xCOMConfig(17), ":=")
        sendAutoParity.txtTimerSend2.Text = xCOMCONIG18(1)

        Dim xCOMCONIG19 = Split(xCOMConfig(18), ":=")
        sendAutoParity.btnParitySum2.Text = xCOMCONIG19(1)

        Dim xCOMCONIG20 = Split(xCOMConfig(19), ":=")
        sendAutoParity.txtSendData2.Text = xCOMCONIG20(1)

        Dim xCOMCONIG21 = Split(xCOMConfig(20), ":=")
        sendAutoParity.txtAutoAddByteNum2.Text = xCOMCONIG21(1)

        Dim xCOMCONIG22 = Split(xCOMConfig(21), ":=")
        sendAutoParity.txtAutoAddValue2.Text = xCOMCONIG22(1)


        Dim xCOMCONIG23 = Split(xCOMConfig(22), ":=")  '--20101122新增
        sendAutoParity.chxHexSend3.Checked = CBool(xCOMCONIG23(1))

        Dim xCOMCONIG24 = Split(xCOMConfig(23), ":=")
        sendAutoParity.txtTimerSend3.Text = xCOMCONIG24(1)

        Dim xCOMCONIG25 = Split(xCOMConfig(24), ":=")
        sendAutoParity.btnParitySum3.Text = xCOMCONIG25(1)

        Dim xCOMCONIG26 = Split(xCOMConfig(25), ":=")
        sendAutoParity.txtSendData3.Text = xCOMCONIG26(1)

        Dim xCOMCONIG27 = Split(xCOMConfig(26), ":=")
        sendAutoParity.txtAutoAddByteNum3.Text = xCOMCONIG27(1)

        Dim xCOMCONIG28 = Split(xCOMConfig(27), ":=")
        sendAutoParity.txtAutoAddValue3.Text = xCOMCONIG28(1)

        Dim xCOMCONIG29 = Split(xCOMConfig(28), ":=")
        ' Radio choices compare the stored text exactly with fixed labels. Any other text,
        ' including a changed spelling, selects the group's last option instead of failing.
        If xCOMCONIG29(1) = "仅低字节" Then
            sendAutoParity.rabtnParityLowByte.Checked = True
        ElseIf xCOMCONIG29(1) = "高低" Then
            sendAutoParity.rabtnParitySumHL.Checked = True
        Else : sendAutoParity.rabtnParitySumHLByte.Checked = True
        End If

        Dim xCOMCONIG30 = Split(xCOMConfig(29), ":=")

        If xCOMCONIG30(1) = "底前高后" Then
            sendAutoParity.rabAutoAddLH.Checked = True
        Else : sendAutoParity.rabAutoAddHL.Checked = True
        End If

        ' Anything that matches none of the first three cycle labels selects rdbAddCycle4.
        Dim xCOMCONIG31 = Split(xCOMConfig(30), ":=")
        If xCOMCONIG31(1) = "周期1Byte" Then
            sendAutoParity.rdbAddCycle1.Checked = True
        ElseIf xCOMCONIG31(1) = "周期2Byte" Then
            sendAutoParity.rdbAddCycle2.Checked = True
        ElseIf xCOMCONIG31(1) = "周期3Byte" Then
            sendAutoParity.rdbAddCycle3.Checked = True
        Else : sendAutoParity.rdbAddCycle4.Checked = True
        End If


        ' Records 31 to 33 give the protocol, server address and port as plain text for the combo
        ' boxes.
        Dim xCOMCONIG32 = Split(xCOMConfig(31), ":=") '--20110107新增
        sendAutoParity.cbxUdpOrTcp.Text = xCOMCONIG32(1)

        Dim xCOMCONIG33 = Split(xCOMConfig(32), ":=") '--20110107新增
        sendAutoParity.cbxServerIp.Text = xCOMCONIG33(1)

        Dim xCOMCONIG34 = Split(xCOMConfig(33), ":=") '--20110107新增
        sendAutoParity.cbxPort.Text = xCOMCONIG34(1)

        ' Some records carry several values after their label: here the display option at index 1
        ' and the save path at index 2. Records 35 to 40 likewise hold two or three values each.
        Dim xCOMCONIG35 = Split(xCOMConfig(34), ":=") '--20110107新增
        sendAutoParity.cbxDisplayOption.Text = xCOMCONIG35(1)
        sendAutoParity.txtDisplaySavePath.Text = xCOMCONIG35(2)


        Dim xCOMCONIG36 = Split(xCOMConfig(35), ":=") '--20110115更新
        sendAutoParity.txtFilter.Text = xCOMCONIG36(1)
        sendAutoParity.chxAutoClear.Checked = CBool(xCOMCONIG36(2))

        Dim xCOMCONIG37 = Split(xCOMConfig(36), ":=") '--20110115更新
        ' Indices 1, 2 and 3 map to the first, second and third frame header or word, so each of
        ' these records needs all three values.
        sendAutoParity.chxFrameHeader.Checked = CBool(xCOMCONIG37(1))
        sendAutoParity.chxFrameHeader2.Checked = CBool(xCOMCONIG37(2))
        sendAutoParity.chxFrameHeader3.Checked = CBool(xCOMCONIG37(3))

        Dim xCOMCONIG38 = Split(xCOMConfig(37), ":=") '--20110115更新
        sendAutoParity.txtFrameHeader.Text = xCOMCONIG38(1)
        sendAutoParity.txtFrameHeader2.Text = xCOMCONIG38(2)
        sendAutoParity.txtFrameHeader3.Text = xCOMCONIG38(3)


        Dim xCOMCONIG39 = Split(xCOMConfig(38), ":=")
        sendAutoParity.txtWord1StartByte.Text = xCOMCONIG39(1)
        sendAutoParity.txtWord2StartByte.Text = xCOMCONIG39(2)
        sendAutoParity.txtWord3StartByte.Text = xCOMCONIG39(3)

        Dim xCOMCONIG40 = Split(xCOMConfig(39), ":=")
        sendAutoParity.txtWord1Step.Text = xCOMCONIG40(1)
        sendAutoParity.txtWord2Step.Text = xCOMCONIG40(2)
        sendAutoParity.txtWord3Step.Text = xCOMCONIG40(3)

        Dim xCOMCONIG41 = Split(xCOMConfig(40), ":=")
        ' Each word's byte order is set separately, and only an exact match with the stored label
        ' selects the DaDuan button.
        If xCOMCONIG41(1) = "大端" Then
            sendAutoParity.rdbWord1DaDuan.Checked = True
        Else : sendAutoParity.rdbWord1XiaoDuan.Checked = True
        End If
        If xCOMCONIG41(2) = "大端" Then
            sendAutoParity.rdbWord2DaDuan.Checked = True
        Else : sendAutoParity.rdbWord2XiaoDuan.Checked = True
        End If
        If xCOMCONIG41(3) = "大端" Then
            sendAutoParity.rdbWord3DaDuan.Checked = True
        Else : sendAutoParity.rdbWord3XiaoDuan.Checked = True
        End If

    End Sub
End Class
