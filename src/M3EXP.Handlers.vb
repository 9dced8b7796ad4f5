' Handles the events of the main form: choosing the interface language, turning the setting
' options on and off, opening and closing the link, refreshing the live readouts, and the read,
' write and default-setting buttons. The option checkboxes and LSC are folded into the shared
' option byte usst by usbyte, and Timer3 unfolds it again after a read. Checking connect opens
' dtREP.co and starts Timer1, CensVel and Timer2. Timer1 then calls RTMREF on each tick, which
' redraws the gauges and both charts from the shared values such as RPM, Mapv, Pgas and the lambda
' readings. A read runs as ReadParam, then readtime waiting for dtREP.COMTX to return to 0, then
' Timer3 filling the controls.
Imports System.IO
Imports System.IO.Ports
Imports Microsoft.Win32
Partial Public Class M3EXP
    Inherits System.Windows.Forms.Form

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' The language bitmap sits in LangDir and is named after the displayed language. Any
        ' failure while swapping it is swallowed, so a missing or unreadable file leaves the
        ' picture empty.
        LangFile = ComboBox2.SelectedItem

        Try
            ' Image.FromFile keeps its file locked until the image is disposed, so the old image
            ' is released before it is replaced.
            If Not PictureBox13.Image Is Nothing Then PictureBox13.Image.Dispose()
            PictureBox13.Image = Nothing
            If (System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & LangDir & "\" & ComboBox2.Text & ".bmp")) Then
                PictureBox13.Image = Image.FromFile(My.Application.Info.DirectoryPath & "\" & LangDir & "\" & ComboBox2.Text & ".bmp")
            Else
                PictureBox13.Image = Nothing
            End If
        Catch
        End Try
        ToolStripStatusLabel3.Text = ComboBox2.SelectedItem



        ' The words cached below are fetched again after the redraw, so the status text built
        ' later by RTMREF also follows the new language.
        RefreshForm(Me, ToolTip1)
        connectword = GetWord("Connected")

        PTG = GetWord("PTG")
        Gas = GetWord("Gas")

        Petrol = GetWord("Petrol")

    End Sub

    Private Sub tcomm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcomm.CheckedChanged
        ' Errors in the show/hide steps are ignored. The GoTo below narrows this to the copy of
        ' ts.Text: if that copy fails, control jumps to L0 and Tswap keeps its previous value.
        On Error Resume Next
        If tcomm.Checked = True Then
            ts.Enabled = True
            bkbutt0.Visible = True
            lblcnt0.Visible = True
            lblu0.Visible = True
            ts.Visible = True
            On Error GoTo L0
            ' "-" and an empty box are treated as no value, so Tswap is left untouched.
            If ts.Text <> "-" And ts.Text <> "" Then
                Tswap = ts.Text
            End If
L0:

        Else
            ts.Enabled = False
            bkbutt0.Visible = False
            lblcnt0.Visible = False
            lblu0.Visible = False
            ts.Visible = False
            ' Unchecking writes 250 into Tswap, not 0.
            Tswap = 250

        End If

    End Sub


    ''' <summary>
    ''' Unlike tcomm, checking this box does not copy tac.Text into Tcold; unchecking sets Tcold to
    ''' 250.
    ''' </summary>
    Private Sub acomm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles acomm.CheckedChanged
        If acomm.Checked = True Then
            tac.Enabled = True
            bkbutt1.Visible = True
            lblcnt1.Visible = True
            lblu1.Visible = True
            tac.Visible = True

        Else
            tac.Enabled = False
            bkbutt1.Visible = False
            lblcnt1.Visible = False
            lblu1.Visible = False
            tac.Visible = False
            Tcold = 250
        End If
    End Sub

    Private Sub acommp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles acommp.CheckedChanged
        ' Inside CheckedChanged, acommp.Checked already holds the new state, so bit 128 of usst
        ' follows the click even though usbyte runs before the controls change.
        usbyte()
        If acommp.Checked = True Then
            tacp.Enabled = True
            bkbutt2.Visible = True
            lblcnt2.Visible = True
            lblu2.Visible = True
            tacp.Visible = True
        Else
            bkbutt2.Visible = False
            lblcnt2.Visible = False
            lblu2.Visible = False
            tacp.Visible = False
            tacp.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds usst from scratch as a sum of flag values: ssound adds 1, presscomm 2, deccomm 4,
    ''' acommp 128, and LSC indexes 0 to 4 add 64, 32, 16, 8 or 4. For example, ssound and acommp
    ''' checked with LSC at index 1 give 1 + 128 + 32 = 161.
    ''' </summary>
    Sub usbyte()


        usst = 0
        If ssound.Checked = True Then usst = usst + 1
        If presscomm.Checked = True Then usst = usst + 2
        If deccomm.Checked = True Then usst = usst + 4
        If acommp.Checked = True Then usst = usst + 128

        ' With no LSC selection (-1), or an index above 4, nothing is added.
        Select Case LSC.SelectedIndex
            Case 0
                usst = usst + 64
            Case 1
                usst = usst + 32
            Case 2
                usst = usst + 16
            Case 3
                usst = usst + 8
            Case 4
                usst = usst + 4
        End Select

    End Sub
    Private Sub presscomm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presscomm.CheckedChanged
        If presscomm.Checked = True Then
            ' presscomm and deccomm exclude each other. Clearing deccomm here runs its own handler
            ' first, and usbyte is called again at the end, once both boxes have settled.
            deccomm.Checked = False
            compresst.Enabled = True
            bkbutt3.Visible = True
            comdepresst.Enabled = False
            lblcnt3.Visible = True
            lblu3.Visible = True
            compresst.Visible = True
        Else
            compresst.Enabled = False
            bkbutt3.Visible = False
            lblcnt3.Visible = False
            lblu3.Visible = False
            compresst.Visible = False
        End If
        usbyte()
    End Sub

    Private Sub deccomm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deccomm.CheckedChanged
        If deccomm.Checked = True Then
            ' This mirrors presscomm: clearing presscomm runs that handler before this one
            ' finishes, and the last usbyte call sees the final state of both boxes.
            presscomm.Checked = False
            bkbutt4.Visible = True
            comdepresst.Enabled = True
            compresst.Enabled = False
            lblcnt4.Visible = True
            lblu4.Visible = True
            comdepresst.Visible = True
        Else
            bkbutt4.Visible = False
            comdepresst.Enabled = False
            lblcnt4.Visible = False
            lblu4.Visible = False
            comdepresst.Visible = False
        End If
        usbyte()

    End Sub

    Private Sub ssound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ssound.CheckedChanged
        If ssound.Checked = True Then
            ssound.Text = GetWord("Active")
            ' Tag keeps the untranslated word key next to the translated text shown in the
            ' control.
            ssound.Tag = "Active"
            bkbutt5.Visible = True

        Else
            ssound.Text = GetWord("Disactive")
            ssound.Tag = "Disactive"

            bkbutt5.Visible = False
        End If

    End Sub
    Private Sub connect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles connect.CheckedChanged
        On Error GoTo L0
        ' The SERIALCOMM key lists the ports the system has registered. If it cannot be opened,
        ' the first use of OldKey raises an error that jumps to L0.
        Dim OldKey As RegistryKey = Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM", False)
        Dim a As Integer
        Dim plist(20) As Integer
        Dim comport As String
        Dim comportn As Integer
        If connect.Checked = True Then

            If PortID.Text = "AUTO" Then
                ' In AUTO mode dtREP.searchcom(1) picks the port, and the box is then reset to
                ' show AUTO again.
                dtREP.searchcom(1)


                PortID.SelectedIndex = 0
            Else

                ' plist maps list position to port number. A value such as "COM3" gives Mid from
                ' position 4 = "3", so 3; "COM12" gives 12. plist holds 21 entries, and a 22nd
                ' registry value raises an error that jumps to L0.
                For a = 0 To OldKey.ValueCount - 1
                    comport = OldKey.GetValue(OldKey.GetValueNames()(a))
                    comportn = Val(Mid(comport, 4, 2))
                    plist(a) = comportn
                Next
                ' Index 0 of PortID is AUTO, so entry i of the list is read from plist(i - 1).
                ' This depends on PortID listing the ports in the same order as the registry
                ' values.
                If PortID.SelectedIndex > 0 Then


                    dtREP.co.CommPort = plist(PortID.SelectedIndex - 1)

                    dtREP.co.PortOpen = True

                End If
            End If

            If dtREP.co.PortOpen = True Then ' the serial Port is now open
                ' Timer2 is started only here, so the automatic first read happens only after a
                ' successful open. The read and write buttons below are enabled whether or not the
                ' port opened.
                Monitors(True)
                Timer1.Enabled = True
                CensVel.Enabled = True
                Timer2.Enabled = True
            End If
            ReadButton.Enabled = True
            WriteButton.Enabled = True
        Else
            ' Timer2 is not stopped here. Disabling WriteButton also stops RTMREF, because
            ' Timer1_Tick checks it.
            Timer1.Enabled = False
            CensVel.Enabled = False
            ToolStripStatusLabel1.Value = 0
            Monitors(False)
            INTMON.Text = GetWord("Disconnected")
            INTMON.Tag = "Disconnected"
            intmon2.Text = ""
            dtREP.co.PortOpen = False
            ReadButton.Enabled = False
            WriteButton.Enabled = False
            DisConnectionLog()
            rxled.Image = My.Resources.Resource.led_piccolo_grigio
            txled.Image = My.Resources.Resource.led_piccolo_grigio

        End If
L0:
        On Error GoTo L00
        ' coX is the port number that RTMREF shows as "COM" & coX. A failure here or in Close ends
        ' the handler quietly at L00.
        coX = dtREP.co.CommPort
        OldKey.Close()

L00:
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' WriteButton.Enabled is the connection gate: connect turns it on and the disconnect
        ' branch turns it off.
        If WriteButton.Enabled = True Then
            RTMREF()


        End If
    End Sub
    ''' <summary>
    ''' Refreshes the live display once per Timer1 tick. The gauges, the labels, the spinner and
    ''' Chart1/Chart3 are updated only while ReadButton is enabled, but the two lambda bars below
    ''' are rebuilt on every call.
    ''' </summary>
    Sub RTMREF()
        Dim Band As Single
        Dim L1, L2 As String


        If ReadButton.Enabled = True Then
            Label13.Text = Format(TjPet, "0.0")
            Try
                Dim Dis As Integer
                ' GasTrim is shown negated and scaled by 10; for example, 2.5 becomes -25. Values
                ' at or beyond a limit are clamped to that limit, and a conversion error is
                ' swallowed, leaving the bar as it was.
                Dis = (-GasTrim * 10)
                If Dis < TrackBar1.Maximum Then
                    If Dis > TrackBar1.Minimum Then
                        TrackBar1.Value = Dis

                    Else
                        TrackBar1.Value = TrackBar1.Minimum
                    End If
                Else
                    TrackBar1.Value = TrackBar1.Maximum
                End If
            Catch
            End Try


            ' The tachometer needle works in hundreds: 3000 RPM gives 30.
            contagiri.Needle.Value = RPM / 100
            e_rpm.Text = RPM
            Label10.Text = RPM
            ' Each gauge needle moves only while its checkbox is checked, but the text readout
            ' beside it is always updated.
            If CheckBox9.Checked = True Then manometro_map.Needle.Value = Mapv

            emap.Text = Format(Mapv, "0.00") + " Bar"

            If CheckBox10.Checked = True Then manometro_gas.Needle.Value = Pgas

            epgas.Text = Format(Pgas, "0.00") + " Bar"

            If CheckBox16.Checked = True Then Termometro_acqua.Needle.Value = TWat
            etrid.Text = TWat & "°C"
            If CheckBox15.Checked = True Then termometro_gas.Needle.Value = TGas
            etgas.Text = TGas & "°C"
            If CheckBox12.Checked = True Then chart1_ref()

            Labeltpet.Text = Format(TjPet, "0.0")
            ' With xgpls set, the gas-side timing and trim are shown and Button1 (command 45) is
            ' disabled. Otherwise dashes are shown and Button1 is enabled.
            If dtREP.xgpls Then
                Labeltgas.Text = Format(TjGas, "0.0")
                Label19.Text = Format(GasTrim, "0.0")
                Label20.Text = Format(GasTrim, "0.0")
                Label19.BackColor = DispLightColor
                Button1.Enabled = False

            Else
                Labeltgas.Text = "-"
                Label19.Text = "-"
                Label20.Text = "-"
                Button1.Enabled = True
                Label19.BackColor = DispLightColorOff
            End If
            chart2_refRTM()

            ' The spinner advances on every fifth tick through "--", "\", "|", "/". Step 4 resets
            ' the counter to 0, so the next advance shows "--" again.
            ComCharCountPostScaler = ComCharCountPostScaler + 1
            If ComCharCountPostScaler = 5 Then
                ComCharCountPostScaler = 0
                ComCharStep = ComCharStep + 1
                Select Case ComCharStep
                    Case 1
                        ComChar = "--"
                    Case 2
                        ComChar = "\"
                    Case 3
                        ComChar = "|"
                    Case 4
                        ComChar = "/"
                        ComCharStep = 0
                End Select
                INTMON.Text = connectword + " " + ComChar
                intmon2.Text = "COM" & coX & vbCrLf & IntSpeed & dtREP.CMSTAT & vbCrLf & utente

            End If


        End If
        L1 = "[     ]"
        L2 = "[     ]"
        ' Band is LambdaMax * 200 mV, the width of one of five bar bands. With LambdaMax = 5, Band
        ' = 1000, so 2500 mV falls in the third band "[  ░  ]". A negative reading matches no band
        ' and keeps the empty bar.
        Band = LambdaMax / 0.005


        If Lambda1 > Band * 4 Then
            L1 = "[    ░]"
        ElseIf Lambda1 > Band * 3 Then
            L1 = "[   ░ ]"
        ElseIf Lambda1 > Band * 2 Then
            L1 = "[  ░  ]"
        ElseIf Lambda1 > Band * 1 Then
            L1 = "[ ░   ]"
        ElseIf Lambda1 >= 0 Then
            L1 = "[░    ]"
        End If
        If Lambda2 > Band * 4 Then
            L2 = "[    ░]"
        ElseIf Lambda2 > Band * 3 Then
            L2 = "[   ░ ]"
        ElseIf Lambda2 > Band * 2 Then
            L2 = "[  ░  ]"
        ElseIf Lambda2 > Band * 1 Then
            L2 = "[ ░   ]"
        ElseIf Lambda2 >= 0 Then
            L2 = "[░    ]"
        End If

        ' "0000" pads the millivolt reading to four digits: 850 mV shows as "0850".
        Label7.Text = "O2 -1 " & Format(Lambda1, "0000") & " mV " & L1
        Label8.Text = "O2 -2 " & Format(Lambda2, "0000") & " mV " & L2

        ' Any reading above 1300 mV switches LambdaMax to 5 from the next tick on. This method
        ' only ever raises it, never lowers it.
        If (Lambda1 / 1000) > 1.3 Then LambdaMax = 5
        If (Lambda2 / 1000) > 1.3 Then LambdaMax = 5

    End Sub
    ''' <summary>
    ''' Draws a schematic injector trace on Chart1. Row 0 of samples is the petrol pulse train and
    ''' row 1 the gas pulse train, and both start after a 38-sample lead-in. Only the first NValues
    ''' samples are copied to the chart. Any error, including an index past 800 when pulse and
    ''' period are large, is caught and leaves the chart unchanged.
    ''' </summary>
    Sub chart1_ref()
        Try
            Const w As Short = 2
            Dim x, y As Integer
            x = TjPet * 10
            y = TjGas * 10
            Dim pulse, period, gasExtra, petrolRest, n As Integer
            n = Chart1.NValues
            Dim petrolPulse, gasPulse As Byte
            Dim pos, a, gasEnd, c, cc, dd, gasRest, hatchStart As Short
            Dim rpmNonZero, offsetmult As Integer
            ' w = 2 halves every width. TjPet 4.0 gives x = 40 and a pulse of 20 samples.
            pulse = x / w
            rpmNonZero = RPM
            If rpmNonZero = 0 Then rpmNonZero = 1
            ' rpmNonZero is at least 1 so a stopped engine cannot divide by zero. Example: RPM 3000
            ' gives 1200000 / 3000 / 2 = 200 samples per period, capped at 500.
            period = (1200000 / rpmNonZero) / w
            If period > 500 Then period = 500
            offsetmult = 0
            ' The gas pulse is longer than the petrol pulse by the time difference: TjPet 4.0 and
            ' TjGas 5.0 give (50 - 40) / 2 = 5 extra samples. A negative difference makes it
            ' shorter.
            gasExtra = (y - x) / w
            hatchStart = 30 / w
            Dim samples(1, 800) As Integer

            pos = 38
            ' These are chart levels, not times. Without xgpls, gasRest and gasPulse stay 0, so
            ' the gas row is flat at 0 and its series is hidden.
            If dtREP.xgpls Then
                petrolRest = 9
                petrolPulse = 7
                gasRest = 6
                gasPulse = 4
                Chart1.Series(1).Visible = True
            Else
                petrolRest = 9
                petrolPulse = 4
                Chart1.Series(1).Visible = False
            End If


            ' With no pulse width or period, series 1 is left flat at level gasRest, which is 0 unless
            ' xgpls is set.
            If pulse > 0 And period > 0 Then
                For ic = 0 To pos
                    samples(0, ic) = petrolRest
                Next
                ' Each cycle writes the pulse from pos to pos + pulse, then the rest for period +
                ' 1 more samples, then moves pos on by pulse + period. The last cycle may write
                ' past n, but never past the array.
                Do While pos < n
                    For c = pos To pos + pulse
                        samples(0, c) = petrolPulse
                    Next
                    samples(1, pos + pulse) = petrolRest + 1
                    For cc = pos + pulse + 1 To pos + pulse + 1 + period
                        samples(0, cc) = petrolRest
                    Next
                    pos = pos + pulse + period
                Loop
                pos = 38
                For dd = 0 To pos + offsetmult
                    samples(1, dd) = gasRest
                Next
                cc = 0
                ' offsetmult is 0, so gasEnd = pos + pulse + gasExtra. For example, pos 38, pulse
                ' 20 and gasExtra 5 give gasEnd 63, a marker of gasRest + 1 at 63, rest from 64 to
                ' 258, and a next pos of 258. After each rest loop, cc holds one past its last
                ' index, so the loop ends once a rest run reaches n.
                Do While cc < n
                    gasEnd = pos + offsetmult + (pulse - offsetmult) + gasExtra
                    For a = pos + offsetmult To gasEnd
                        ' After the first hatchStart (15) samples of a gas pulse, the level
                        ' alternates between gasPulse and gasRest, giving a hatched trace.
                        If a > pos + offsetmult + hatchStart Then
                            If samples(1, a - 1) = gasPulse Then samples(1, a) = gasRest Else samples(1, a) = gasPulse
                        Else
                            samples(1, a) = gasPulse
                        End If
                    Next
                    samples(1, pos + offsetmult + (pulse - offsetmult) + gasExtra) = gasRest + 1
                    For cc = pos + offsetmult + (pulse - offsetmult) + gasExtra + 1 To pos + offsetmult + (pulse - offsetmult) + (period + offsetmult)
                        samples(1, cc) = gasRest
                    Next

                    pos = pos + offsetmult + (pulse - offsetmult) + (period + 0)
                Loop
            Else
                For b = 0 To n
                    samples(1, b) = gasRest
                Next
            End If
            ' Only NValues points are copied, so the samples written past n stay in the array and
            ' are never drawn.
            For b = 0 To Chart1.NValues - 1
                Chart1.Value(0, b) = samples(0, b)
                Chart1.Value(1, b) = samples(1, b)
            Next


            Chart1.Refresh()
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' When CheckBox11 is checked, Chart3 either scrolls, one point per tick through AddPoint, or,
    ''' with RadioButton1, overwrites point 0 in place. Each value is scaled to percent of its
    ''' range. Mapv 1.2 with MapMin 0 and MapMax 2.5 gives 48; an injection time of 6.0 divided by
    ''' 0.3 gives 20; 450 mV of lambda with LambdaMin 0 and LambdaMax 1 gives 45.
    ''' </summary>
    Sub chart2_refRTM()
        If CheckBox11.Checked = True Then
            If RadioButton1.Checked = False Then
                AddPoint()
            Else
                ' Checkbox to series: 1→0, 2→1, 3→2, 4→3, 5→4, 6→5, 7→6, 8→7. A series whose box
                ' is unchecked keeps its last value.
                If CheckBox1.Checked = True Then Chart3.Value(0, 0) = (Mapv - MapMin) / ((MapMax - MapMin) / 100)
                If CheckBox2.Checked = True Then Chart3.Value(1, 0) = (Pgas - PrailMin) / ((PrailMax - PrailMin) / 100)
                If CheckBox5.Checked = True Then Chart3.Value(4, 0) = (TGas - TempMin) / ((TempMax - TempMin) / 100)
                If CheckBox6.Checked = True Then Chart3.Value(5, 0) = (TWat - TempMin) / ((TempMax - TempMin) / 100)
                If CheckBox8.Checked = True Then Chart3.Value(7, 0) = (TjPet) / 0.3
                If CheckBox7.Checked = True Then Chart3.Value(6, 0) = (TjGas) / 0.3

                If CheckBox4.Checked = True Then Chart3.Value(3, 0) = ((Lambda1 / 1000) - LambdaMin) / ((LambdaMax - LambdaMin) / 100)
                If CheckBox3.Checked = True Then Chart3.Value(2, 0) = ((Lambda2 / 1000) - LambdaMin) / ((LambdaMax - LambdaMin) / 100)

                Chart3.Refresh()
            End If
        End If
    End Sub
    ''' <summary>
    ''' nOffset counts the appended points. When it reaches BufferSize, the chart switches to the
    ''' NoWaitArrow real-time style and the count starts again at 0.
    ''' </summary>
    Private Sub AddPoint()
        If nOffset = BufferSize Then
            Chart3.RealTimeSettings.Style = SoftwareFX.ChartFX.RealTimeStyle.NoWaitArrow
            Chart3.Refresh()
            nOffset = 0
        End If
        Chart3.OpenData(SoftwareFX.ChartFX.COD.Values Or SoftwareFX.ChartFX.COD.AddPoints, 2, 1)
        If CheckBox1.Checked = True Then Chart3.Value(0, 0) = (Mapv - MapMin) / ((MapMax - MapMin) / 100)
        If CheckBox2.Checked = True Then Chart3.Value(1, 0) = (Pgas - PrailMin) / ((PrailMax - PrailMin) / 100)
        If CheckBox5.Checked = True Then Chart3.Value(4, 0) = (TGas - TempMin) / ((TempMax - TempMin) / 100)
        If CheckBox6.Checked = True Then Chart3.Value(5, 0) = (TWat - TempMin) / ((TempMax - TempMin) / 100)
        If CheckBox8.Checked = True Then Chart3.Value(7, 0) = TjPet / 0.3
        If CheckBox7.Checked = True Then Chart3.Value(6, 0) = TjGas / 0.3
        If CheckBox4.Checked = True Then Chart3.Value(3, 0) = ((Lambda1 / 1000) - LambdaMin) / ((LambdaMax - LambdaMin) / 100)
        If CheckBox3.Checked = True Then Chart3.Value(2, 0) = ((Lambda2 / 1000) - LambdaMin) / ((LambdaMax - LambdaMin) / 100)


        ' Each new point is labelled with the time it was taken, and CloseData with Scroll moves
        ' the view along.
        Chart3.Legend(0) = Format(Now, "HH:mm.ss")
        Chart3.CloseData(SoftwareFX.ChartFX.COD.Values Or SoftwareFX.ChartFX.COD.Scroll)
        nOffset = nOffset + 1
    End Sub
    ''' <summary>
    ''' Marks the link as live or not: the monitor frame follows it, and a new link gets its own connection log.
    ''' </summary>
    Sub Monitors(ByVal attivo As Boolean)
        connected = attivo
        connectionLogged = False
        MonitFrame.Enabled = attivo
    End Sub
    Private Sub M3EXP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Settings are saved before Application.Exit, which closes every other open form too.
        SalvaIni()
        Application.Exit()
    End Sub
    Private Sub M3EXP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The order matters: CaricaIni loads LangFile and the other settings before the combo
        ' selections at the end, and those selections fire the language and pressure-sensor
        ' handlers.
        creg.aggiorna_utente()
        Dim lingue As Object = OttieniLingueDisponibili()
        ' Languages are added only when the lookup returns an array.
        If IsArray(lingue) Then ComboBox2.Items.AddRange(lingue)
        CaricaIni()
        CaricaDef()
        ImpostaParametriManometri()
        ' If the sensor list fails, ComboBox4 stays empty and no sensor gets selected below.
        Try
            ComboBox4.Items.AddRange(OttieniSensoriDisponibili())
        Catch
        End Try
        ImpostaParametriSensoreTemperatura("Standard")
        aggiornaschemi()
        ' The print handler is attached once, here at load.
        AddHandler PrintDocument1.PrintPage, AddressOf PrintReport
        ComboBox2.SelectedItem = LangFile
        ' A saved sensor that is no longer listed falls back to the first entry.
        If ComboBox4.Items.Contains(SPFile) Then
            ComboBox4.SelectedItem = SPFile
        ElseIf ComboBox4.Items.Count > 0 Then
            ComboBox4.SelectedIndex = 0
        End If
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ImpostaParametriSensorePressione(ComboBox4.Text)
    End Sub

    ''' <summary>
    ''' After the splash: lists AUTO and the serial ports of the registry.
    ''' </summary>
    Private Sub dcktimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dcktimer.Tick
        ' One-shot: the timer turns itself off before the port list is filled.
        dcktimer.Enabled = False
        dtREP.elencaporte()
        PortID.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Link speed: the frames decoded since the last tick.
    ''' </summary>
    Private Sub CensVel_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CensVel.Tick
        ' IntSpeed is shown by RTMREF in intmon2, and DataVX starts counting again from zero.
        IntSpeed = DataVX & " fr/s "
        DataVX = 0
    End Sub

    ''' <summary>
    ''' The ECU commands: Button1 sends 45, Button5 sends 16; the button stays red until the ECU echoes it.
    ''' </summary>
    Private Sub Comando_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Button5.Click
        ' One handler serves both buttons, and sender tells them apart. A nonzero COMTX is the
        ' pending command that readtime waits to see cleared.
        Dim pulsante As Button = sender
        If pulsante Is Button1 Then
            dtREP.COMTX = 45
        Else
            dtREP.COMTX = 16
        End If
        pulsante.BackgroundImage = My.Resources.Resource.led_piccolo_rosso
        pulsante.BackColor = Color.Red
    End Sub

    Private Sub ReadButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReadButton.Click
        ReadParam()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' One-shot: Timer2 is started by a successful connect, so the first read runs by itself
        ' one interval after opening.
        Timer2.Enabled = False
        ReadParam()
    End Sub

    ''' <summary>
    ''' The read command is out until the ECU echoes it; its settings and identity follow the echo.
    ''' </summary>
    Private Sub readtime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles readtime.Tick
        ' COMTX back at 0 means the command was echoed: the wait ends and the transmit LED goes
        ' grey.
        If dtREP.COMTX = 0 Then
            readtime.Enabled = False
            txled.Image = My.Resources.Resource.led_piccolo_grigio
        End If
    End Sub

    ''' <summary>
    ''' Once the read is answered: shows the ECU's identity and settings, the options from the option byte,
    ''' closes the progress box and, the first time on this connection, starts the connection log. An ECU whose
    ''' installer bytes read back as 255 (never initialised) gets its first init.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Timer3 polls until readtime has stopped, then runs only once.
        If readtime.Enabled Then Exit Sub
        Timer3.Enabled = False
        ' usst is copied first because setting presscomm, deccomm and acommp below runs usbyte and
        ' rewrites usst.
        Dim opzioni As Integer = usst
        serno.Text = dtREP.IDECU
        instll.Text = dtREP.IDINST
        If dtREP.DATINST <> "#" Then instdt.Text = dtREP.DATINST
        HWV.Text = dtREP.HWV
        FWV.Text = dtREP.FWV
        ' ts.Text is set before tcomm is checked, so the tcomm handler copies the same value back
        ' into Tswap.
        ts.Text = Tswap
        tac.Text = Tcold
        compresst.Text = Format(Compressv, "0.0")
        comdepresst.Text = Format(Comdepressv, "0.0")
        tacp.Text = Format(Pacv, "0.0")
        tcomm.Checked = Tswap > 0
        acomm.Checked = Tcold > 0
        ssound.Checked = (opzioni And 1) <> 0
        presscomm.Checked = (opzioni And 2) <> 0
        ' If bits 2 and 4 are both set, deccomm is applied last and clears presscomm.
        deccomm.Checked = (opzioni And 4) <> 0
        acommp.Checked = (opzioni And 128) <> 0
        ' 124 = 4 + 8 + 16 + 32 + 64, the bits that usbyte takes from LSC. With none of them set,
        ' the selection is cleared.
        If (opzioni And 124) = 0 Then
            LSC.SelectedIndex = -1
        Else
            LSC.SelectedIndex = 7 - get_num_from_byte(opzioni And 124)
        End If
        PPI.Close()
        ' connectionLogged is cleared by Monitors, so only the first completed read after each
        ' connect writes the log.
        If Not connectionLogged Then
            ConnectionLog()
            connectionLogged = True
        End If
        If dtREP.IDINST = StrDup(16, Chr(255)) Then dtREP.newinst()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        UploaderX.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        rapp.Show()
    End Sub

    Private Sub WriteButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WriteButton.Click
        ' Val reads leading digits only: "12abc" gives 12 and non-numeric text gives 0. The write
        ' itself is run by dtREP.UPLOADSTART.
        Compressv = Val(compresst.Text)
        Comdepressv = Val(comdepresst.Text)
        Pacv = Val(tacp.Text)
        PPI.Label1.Text = "Writing settings.."
        PPI.ProgressBar1.Visible = True
        PPI.Show()
        dtREP.UPLOADSTART.Enabled = True
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        DefTcomm = tcomm.Checked
        DefAcomm = acomm.Checked
        DefAcommp = acommp.Checked
        DefPressComm = presscomm.Checked
        DefDecComm = deccomm.Checked
        DefSound = ssound.Checked
        DefTs = Val(ts.Text)
        DefTac = Val(tac.Text)
        ' Only one pressure threshold is saved: the decreasing one when deccomm is checked,
        ' otherwise the compresst text, even when presscomm is unchecked.
        If deccomm.Checked Then
            DefCommPressT = comdepresst.Text
        Else
            DefCommPressT = compresst.Text
        End If
        DefPacT = tacp.Text
        SalvaDef()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' RestoreDefault applies the values saved by Button6.
        RestoreDefault()
    End Sub
End Class
