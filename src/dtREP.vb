' Runs the serial link to the ECU on a form that hosts the comm control co. Each receive event
' enters PROTOCOLLO, which first waits for a single 0xA9 start byte. It then reads one four-byte
' frame of address, 0x35, data and 0xAA, stores the decoded value in fields chosen by the address,
' and drops back to start-byte mode. Address 132 is the ECU's reply slot, where one pending byte
' is sent back: COMTX goes first, and otherwise the installer, date or parameter uploads choose
' the next DATOTX, while address 197 echoes what arrived and resets DATOTX to 256 so those uploads
' can advance. all_upload, newinst and the timers start the multi-step writes, and elencaporte and
' searchcom pick the port.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Threading
Imports Microsoft.Win32
Friend Class dtREP
	Inherits System.Windows.Forms.Form
	
	Private stf As Short
	
	Public m1en, daen, m2en, dden, m3en, pdis As Boolean
	Public ecount, stadd, spadd As Integer
	Public CMSTAT As String
	Public MapSensorIndex As Integer
	Public PGasSensorIndex As Integer
	
	''' <summary>
	''' Holds bits 0 to 4 of the address-123 data byte, one per index.
	''' </summary>
	Public IniettoreBenzina(4) As Boolean
	''' <summary>
	''' Shared bit buffer filled by Binario, index 0 being the least significant bit; every Binario
	''' call overwrites it, so readers copy the bits out right after the call.
	''' </summary>
	Public Check_1(7) As Boolean
	
	
	Public xpetledr As Boolean
	Public xln4r As Boolean
	Public xln3r As Boolean
	Public xln2r As Boolean
	Public xln1r As Boolean
	Public xgledr As Boolean
	Public xpets As Boolean
	Public xptgF As Boolean
	Public xPTGwF As Boolean
	Public xgpls As Boolean
	Dim rxtoggle As Boolean
	''' <summary>
	''' True means the next byte must be the single 0xA9 start byte; False means a four-byte frame
	''' is expected. Starting True makes reception begin by looking for the start byte.
	''' </summary>
	Dim WaitSF As Boolean = True
	
	' Variabili Protocollo Seriale
	Dim Indirizzo As Integer
	Dim Dato As Integer
	Public EEUPStep As Integer
	''' <summary>
	''' Byte to send at the next address-132 slot; 256 marks nothing pending, and only values 0 to
	''' 255 are ever written out.
	''' </summary>
	Public DATOTX As Integer
	Public EADD As Integer
	Public EDT As Integer
	Public eeupdc As Integer
	Public eeupframe As Boolean
	Public IDECU As String
	Public IDINST As String
	Public DATINST As String
	Public HWV As String
	Public FWV As String
	Public EEUPFLAG As Boolean
	Private statStepValue As Integer
	''' <summary>
	''' The identity write's step; each assignment raises STATSTEPChanged, as the step's text box once did.
	''' </summary>
	Public Event STATSTEPChanged As EventHandler
	Public Property STATSTEP() As Integer
		Get
			Return statStepValue
		End Get
		Set(ByVal value As Integer)
			statStepValue = value
			RaiseEvent STATSTEPChanged(Me, EventArgs.Empty)
		End Set
	End Property
	Public instdtupflag, dateupflag As Boolean
	Public EVFLAG As Boolean
	Public EMUFLAG As Boolean
	''' <summary>
	''' Pending command byte, 0 for none; it is sent in place of DATOTX and cleared only when
	''' address 197 echoes the same value.
	''' </summary>
	Public COMTX As Integer
	
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	Private Sub co_OnComm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles co.OnComm
		' CommEvent 2 is the receive event; every other event is ignored.
		Select Case co.CommEvent
			Case 2
				PROTOCOLLO()
			Case Else
		End Select
	End Sub
	
	Public Sub PROTOCOLLO()
		
		Dim IDECUPOS As Integer
		Dim IDINSTPOS As Integer
		Dim comptx As Integer
		Dim CO0 As Integer
		Dim CO1 As Integer
		Dim CO2 As Integer
		Dim CO3 As Integer
		Dim DatoR As String
		Dim ComTxOut As String
		Dim DatoTxOut As String
		
		Try
			
			' Read before Input, so it counts the bytes waiting when this frame arrived; the 132
			' slot replies only when that count was exactly 4.
			comptx = co.InBufferCount
			DatoR = co.Input.ToString
			
			If WaitSF = False Then
				
				' A frame is valid only when CO1 is 53 (0x35) and CO3 is 170 (0xAA); any other
				' frame counts as failed and still goes back to start-byte mode.
				CO0 = Asc(Mid(DatoR, 1, 1)) ' INDIRIZZO RX
				CO1 = Asc(Mid(DatoR, 2, 1)) ' SF
				CO2 = Asc(Mid(DatoR, 3, 1)) ' DATO 1
				CO3 = Asc(Mid(DatoR, 4, 1)) ' SYNC 2
				
				If CO1 = 53 And CO3 = 170 Then
					
					Indirizzo = CO0
					Dato = CO2
					SuccessPack += 1
					DataVX += 1
					Select Case Indirizzo
							
						' 117 starts and 118 extends "d/m/"; 119 appends Dato+2000 only for 3 to
						' 14, jumps to DataErr for 15 or more, and leaves the string ending in "/"
						' for 2 or less.
						Case 117, 118, 119
							Select Case Indirizzo
								Case 117
									DATINST = CStr(Dato) & "/"
									
								Case 118
									DATINST = DATINST & CStr(Dato) & "/"
									
								Case 119
									If Dato > 2 Then
										If Dato < 15 Then
											DATINST = DATINST & CStr(Dato + 2000)
										Else : GoTo DataErr
										End If
									End If
							End Select
							' Leaves the outer Select, so the DataErr lines run only through the
							' GoTo.
							Exit Select
DataErr:
							My.Forms.M3EXP.instdt.Text = "-"
							DATINST = "#"
							
							
						Case 101, 103, 105, 107, 109, 111, 113, 115
							
							Select Case Indirizzo
								Case 101, 103, 105, 107, 109, 111, 113, 115
									' A data byte of 255 leaves that position unchanged. The
									' position is (Indirizzo-99)/2, so 101 gives 1, 107 gives 4
									' and 115 gives 8.
									If Dato <> 255 Then
										IDECUPOS = CInt((Indirizzo - 100 + 1) / 2)
										' Splices Chr(Dato) into the 1-based position of the
										' 8-character IDECU, keeping the characters on both sides;
										' if IDECU is shorter than the position, the character
										' lands right after its end.
										IDECU = Mid(IDECU, 1, IDECUPOS - 1) & Chr(Dato) & Mid(IDECU, IDECUPOS + 1, 8 - (IDECUPOS - 1))
									End If
							End Select
							
							
						' 140 to 155 fill IDINST positions 1 to 16 the same way; 156 falls in the
						' outer range but changes nothing.
						Case 140 To 156
							Select Case Indirizzo
								Case 140 To 155
									IDINSTPOS = Indirizzo - 139
									IDINST = Mid(IDINST, 1, IDINSTPOS - 1) & Chr(Dato) & Mid(IDINST, IDINSTPOS + 1, 16 - (IDINSTPOS - 1))
									
							End Select
						Case 41, 42
							
							Select Case Indirizzo
								Case 41
									' HWV and FWV are two-character strings: the lower address
									' restarts the string and the next one appends, so the two
									' bytes must arrive in that order.
									HWV = Chr(Dato)
								Case 42
									HWV = HWV & Chr(Dato)
							End Select
							
						Case 31, 32
							
							Select Case Indirizzo
								Case 31
									FWV = Chr(Dato)
								Case 32
									FWV = FWV & Chr(Dato)
							End Select
							
						Case 27
							usst = Dato
							
						Case 21, 22
							Select Case Indirizzo
								Case 21 'TEMPERATURA SCAMBIO TERMICO
									' A zero reading is stored as 0 instead of passing through
									' GetTemp.
									If Dato > 0 Then
										Tswap = GetTemp(Dato)
									Else : Tswap = 0
									End If
								Case 22 'TEMPERATURA ACQUA UTENZA
									If Dato > 0 Then
										Tcold = GetTemp(Dato)
									Else : Tcold = 0
									End If
							End Select
							
						Case 34
							' Readings outside 1 to 99 (11 to 99 for address 35) are stored as 0.
							If Dato > 0 And Dato < 100 Then
								Compressv = GetPressFromADCVal(Dato)
							Else : Compressv = 0
							End If
							
						Case 35
							
							If Dato > 10 And Dato < 100 Then
								Comdepressv = GetPressFromADCVal(Dato)
							Else : Comdepressv = 0
							End If
							
						Case 37
							
							' Pacv and Pgas both subtract 1 from the converted pressure; Pgas is
							' also clamped, so a zero or negative result becomes 0.
							Pacv = GetPressFromADCVal(Dato) - 1
							
						Case 197
							
							' The echo matches DATOTX or the filler space (32); either sets DATOTX
							' to 256, so eeup_protocol advances at the next slot.
							If Dato = DATOTX Or Dato = 32 Then
								DATOTX = 256
							End If
							
							
							' A pending COMTX is cleared only when its own value comes back; 45
							' and 16 also turn their buttons on M3EXP back to grey.
							If COMTX > 0 Then
								If Dato = COMTX Then
									Select Case COMTX
										Case 45
											My.Forms.M3EXP.Button1.BackgroundImage = My.Resources.Resource.led_piccolo_grigio
											My.Forms.M3EXP.Button1.BackColor = System.Drawing.Color.Gainsboro
											COMTX = 0
										Case 16
											My.Forms.M3EXP.Button5.BackgroundImage = My.Resources.Resource.led_piccolo_grigio
											My.Forms.M3EXP.Button5.BackColor = System.Drawing.Color.Gainsboro
											COMTX = 0
										Case 52
											COMTX = 0
									End Select
								End If
							End If
							
						Case 161
							Binario(CO2)
							
							xpetledr = Check_1(2)
							xln4r = Check_1(3)
							xln3r = Check_1(4)
							xln2r = Check_1(5)
							xln1r = Check_1(6)
							xgledr = Check_1(7)
							
						Case 195
						Case 10
						Case 157
							' E.g. Dato 25 gives 3000.
							RPM = Dato * 120
						Case 165
							TWat = GetTemp(Dato)
							
						Case 168
							TGas = GetTemp(Dato)
							
						Case 175
							Lambda1 = GetVolt(Dato)
							
						Case 173
							Lambda2 = GetVolt(Dato)
							
						Case 178
							
							Dim PgTemp As Single = GetPressFromADCVal(Dato) - 1
							If PgTemp > 0 Then
								Pgas = PgTemp
							Else : Pgas = 0
							End If
							
						Case 190
							
							Mapv = GetPressFromADCVal(Dato)
						Case 132
							' Reply order: COMTX first; otherwise the installer upload, then the
							' date upload, then the parameter write, and finally whatever DATOTX
							' holds. With nothing pending (256), a space is sent while WriteButton
							' is enabled.
							If comptx = 4 Then
								If COMTX <> 0 Then
									ComTxOut = Chr(COMTX)
									co.Output = ComTxOut
								Else
									If instdtupflag = True Then
										InstUpload()
										My.Forms.M3EXP.txled.Image = My.Resources.Resource.led_piccolo_rosso
									ElseIf dateupflag = True Then
										DATEUPLOAD()
										My.Forms.M3EXP.txled.Image = My.Resources.Resource.led_piccolo_rosso
									Else
										If EEUPFLAG = True Then
											My.Forms.M3EXP.txled.Image = My.Resources.Resource.led_piccolo_rosso
											eeup_protocol()
										End If
										My.Forms.M3EXP.txled.Image = My.Resources.Resource.led_piccolo_grigio
									End If
									
									If DATOTX <> 256 Then
										If DATOTX > -1 And DATOTX < 256 Then
											DatoTxOut = Chr(DATOTX)
											co.Output = DatoTxOut
										End If
									Else
										If My.Forms.M3EXP.WriteButton.Enabled = True Then co.Output = " "
									End If
								End If
							End If
							' The same data byte also carries status bits, decoded after the
							' reply: bit 1 goes to EMUFLAG and bit 2 to EVFLAG.
							Binario(CO2)
							
							EMUFLAG = Check_1(1)
							EVFLAG = Check_1(2)
						Case 137
							' Data 0x35 jumps straight to Resync. Other values set the four mode
							' flags by pattern, and values not listed leave the flags unchanged.
							If Dato = &H35 Then GoTo Resync
							Select Case Dato
								Case &H4, &H44, &HC4, &H84
									xpets = True
									xptgF = False
									xPTGwF = False
									xgpls = False
								Case 2, &H42
									xpets = False
									xptgF = False
									xPTGwF = False
									xgpls = True
								Case &H30, &H70
									xpets = True
									xptgF = False
									xPTGwF = True
									xgpls = False
								Case &H34, &H74, &HB4
									xpets = True
									xptgF = False
									xPTGwF = True
									xgpls = False
								Case &HF0, &HF4
									xpets = True
									xptgF = True
									xPTGwF = True
									xgpls = False
							End Select
						Case 139
							TjPet = Dato / 10
						Case 164
							
							If xgpls = True Then
								' TjGas offsets TjPet by (Dato-128)/10, e.g. 138 gives +1.0 and
								' 118 gives -1.0; this applies only while address 137 has set
								' xgpls, otherwise both are 0.
								TjGas = TjPet + (Dato - 128) / 10
								GasTrim = (Dato - 128) / 10
							Else : TjGas = 0
								GasTrim = 0
							End If
						Case 123
							
							Binario(CO2)
							IniettoreBenzina(0) = Check_1(0)
							IniettoreBenzina(1) = Check_1(1)
							IniettoreBenzina(2) = Check_1(2)
							IniettoreBenzina(3) = Check_1(3)
							IniettoreBenzina(4) = Check_1(4)
					End Select
					
				Else : FailedPack += 1
				End If
				
' Every frame, valid or not, ends here: the input goes back to single bytes with threshold 1, so
' the next 0xA9 can be found.
Resync:		co.RThreshold = 1
				co.InputLen = 1
				WaitSF = True
				
			Else
				
				If WaitSF = True Then
					' Only 0xA9 switches to frame mode; any other byte counts as failed, and the
					' wait continues.
					If Asc(Mid(DatoR, 1, 1)) = &HA9 Then
						co.RThreshold = 4
						co.InputLen = 4
						WaitSF = False
						SuccessPack += 1
					Else
						FailedPack += 1
					End If
				End If
			End If
			
		Catch ex As Exception
		End Try
	End Sub
	
	Public Sub eeup_protocol()
		' A DATOTX other than 256 means the last byte was not yet echoed. The step goes back to 0
		' and DATOTX stays, so that byte is sent again and the sequence restarts from 12 once it
		' is acknowledged.
		Select Case DATOTX
			Case 256
			Case Else : EEUPStep = 0
				GoTo Dispatch
		End Select
		
		EEUPStep = EEUPStep + 1
		
		' Progress grows by 100/eunob per step, e.g. eunob 80 gives 1.25 % per byte.
		eupp = eupp + (100 / eunob)
		PPI.Label1.Text = "Writing settings.." & Int(eupp) & " %"
		
		
		' Each write takes four bytes: 12, the address EADD, 15, then the value EDT. After EDT,
		' EEUPFLAG clears, so all_upload may queue the next parameter.
		Select Case EEUPStep
			Case 1
				DATOTX = 12
			Case 2
				DATOTX = EADD
			Case 3
				DATOTX = 15
			Case 4
				DATOTX = EDT
				EEUPStep = 0
				EEUPFLAG = False
		End Select
Dispatch:
		
		' UPLOADTYPEID chooses between the parameter chain, which runs only while eeupframe is
		' set, and idupload.
		If UPLOADTYPEID = False Then
			If eeupframe = True Then all_upload()
		Else
			idupload()
		End If
		
	End Sub
	''' <summary>
	''' Splits decim into bits, least significant first, in Check_1(0..7); e.g. 5 sets indices 0 and
	''' 2, and 0 leaves all of them False. Values above 255 would index past Check_1(7) and throw.
	''' </summary>
	Public Sub Binario(ByVal decim As Integer)
		Dim res As Integer
		Dim cont As Integer = 0
		
		For cont = 0 To 7
			Check_1(cont) = False
		Next
		cont = 0
AGAIN:
		If decim = 0 Then
			For cont = 0 To 7
				Check_1(cont) = False
			Next 
		Else
			res = decim Mod 2
			decim \= 2
			
			If res = 1 Then
				Check_1(cont) = True
			Else
				Check_1(cont) = False
			End If
			cont = cont + 1
			If decim <> 0 Then GoTo AGAIN
		End If
	End Sub

    Public Sub senddata()
    End Sub
	 Public Sub all_upload()
		
		

        ' A step runs only when no four-byte write is pending. eeupdc chooses the parameter, and
        ' each step copies the current value into its matching test field. Case 1 resets progress
        ' for 24 bytes, and case 7 closes PPI and ends the chain.
        If EEUPFLAG = False Then
            Select Case eeupdc
                Case 1
                    eupp = 0
                    eunob = 24 'Numero di parametri da programmare
                    ttres_tx()
                    TempCommTest = SetTemp(Tswap)
                Case 2

                    tcold_tx()

                    TempACommTest = SetTemp(Tcold)
                Case 3

                    user_set()
                Case 4
                    pressup_tx()
                    PressCommUPTest = Compressv
                Case 5
                    depressup_tx()
                    PressCommDOTest = Comdepressv
                Case 6

                    acompress_tx()
                    PressACommTest = Pacv

                Case 7
                    PPI.Close()
                    eeupdc = 0
                    eeupframe = False

                    My.Forms.M3EXP.Timer2.Enabled = True
                ' Any other eeupdc is reset to 0 and nothing else is done.
                Case Else
                    eeupdc = 0

            End Select
        End If

    End Sub
    Public Sub newinst()
        Dim cont As Integer
        My.Forms.M3EXP.ReadButton.Enabled = False
        My.Forms.M3EXP.WriteButton.Enabled = False
        My.Forms.M3EXP.readtime.Enabled = False

        ' Pads utente with spaces to 16 characters, e.g. length 10 gets 6 spaces; a longer name is
        ' left as it is.
        For cont = Len(utente) To 15
            utente = utente & " "
        Next
        StringUploadString = utente
        ' Four bytes go out for each of the 16 installer and 3 date characters, and for the pending byte first.
        eupp = 0
        eunob = 80
        StringUploadLenght = 16
        StringUploadStart = 224
        ' The upload itself runs later, from the 132 slot, which calls InstUpload while
        ' instdtupflag is set.
        instdtupflag = True
        EEUPFLAG = True
        My.Forms.M3EXP.Enabled = False
        My.Forms.M3EXP.intmon2.Text = "Init!"

        PPI.Label1.Text = "ECU first init.Please don't take off the power!"
        PPI.ProgressBar1.Visible = False
        PPI.Show()
    End Sub
    ''' <summary>
    ''' Lists AUTO and the serial ports of the registry, in its order, on PortID; returns their numbers.
    ''' </summary>
    Public Function elencaporte() As Integer()
        Dim valuecounter As Integer
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM", False)
        Dim comName As String
        Dim comValue As String
        Dim comPN As Integer

        ' comp has 21 entries, and comp(i) matches PortID item i+1 because AUTO sits at index 0;
        ' unused entries stay 0. More than 21 registry values would overrun it.
        Dim comp(20) As Integer
        My.Forms.M3EXP.PortID.Items.Clear() ' metterà questi valori nella box
        My.Forms.M3EXP.PortID.Items.Add("AUTO")
        ' Without the registry key, only AUTO is listed and every entry is 0.
        If key Is Nothing Then Return comp

        For valuecounter = 0 To key.ValueCount - 1
            ' The value name loses its first 8 characters. The port number comes from characters 4
            ' and 5 of the data, e.g. "COM12" gives 12 and "COM3" gives 3.
            comName = Mid(key.GetValueNames()(valuecounter), 9)
            comValue = key.GetValue(key.GetValueNames()(valuecounter))
            comPN = Val(Mid(comValue, 4, 2))
            ' Two-digit numbers get fewer spaces so that the names line up.
            If comPN > 9 Then
                My.Forms.M3EXP.PortID.Items.Add("COM" & comPN & "   (" & comName & ")") ' metterà questi valori nella box
            Else : My.Forms.M3EXP.PortID.Items.Add("COM" & comPN & "     (" & comName & ")") ' metterà questi valori nella box
            End If
            comp(valuecounter) = comPN
        Next
        key.Close()
        Return comp
    End Function
    Public Sub searchcom(ByVal startport As Integer)
        Dim keycounter As Integer
        Dim comp() As Integer = elencaporte()
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM", False)
        If key Is Nothing Then Exit Sub

        ' Tries each listed port in registry order: it opens the port, waits 50 ms and stops at
        ' the first one that has input, checking connect. A port that fails to open is closed, and
        ' connect is unchecked. Reading co.Input here consumes those bytes.
        For keycounter = 0 To key.ValueCount - 1
            Try

                If co.PortOpen Then co.PortOpen = False

                co.CommPort = comp(keycounter)
                co.PortOpen = True
                Thread.Sleep(50)

                If co.PortOpen And co.Input <> "" Then
                    My.Forms.M3EXP.connect.Checked = True

                    Exit For
                End If
            Catch
                co.PortOpen = False
                My.Forms.M3EXP.connect.Checked = False

            End Try
        Next
        key.Close()
        ' Gets the last port tried, even when none answered.
        coX = co.CommPort

    End Sub
    Public Sub SetCharInString(ByVal Str As TextBox, ByVal C As Char, ByVal Position As Integer, ByVal StringLenght As Integer)
        Try

            ' Replaces the character at the 1-based Position; e.g. "ABCD", 'X', 2, 4 gives "A" &
            ' "X" & "CD" = "AXCD". A Position below 1 makes Mid throw, and the text stays
            ' unchanged.
            Str.Text = Mid(Str.Text, 1, Position - 1) & C & Mid(Str.Text, Position + 1, StringLenght - (Position - 1))

        Catch
            Exit Sub
        End Try
    End Sub
    Public Sub SetCharInString(ByRef Str As Object, ByVal C As Char, ByVal Position As Integer, ByVal StringLenght As Integer)

        Try
            ' The same splice on a ByRef value, so the caller's variable is replaced.
            Str = Mid(Str, 1, Position - 1) & C & Mid(Str, Position + 1, StringLenght - (Position - 1))
        Catch
            Exit Sub
        End Try

    End Sub
    Public Sub SetCharInStringch(ByVal Str() As Char, ByVal C As Char, ByVal Position As Integer, ByVal StringLenght As Integer)

        ' Position is 1-based here too; the array is changed in place for the caller.
        Str(Position - 1) = C

    End Sub
    Private Sub newuptime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newuptime.Tick

        ' ddMM followed by the year minus 2000 as a number, so no leading zero is added; the timer
        ' then stops, so it fires once.
        Datainst = Format(Now, "ddMM") & Format(Now, "yyyy") - 2000
        newuptime.Enabled = False
    End Sub
    Private Sub ReadWait_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadWait.Tick
        My.Forms.M3EXP.intmon2.Text = "Reading.."
        ' Runs once: the timer disables itself after reading.
        ReadParam()
        ReadWait.Enabled = False
    End Sub
    Private Sub UPLOADSTART_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UPLOADSTART.Tick
        UPLOADSTART.Enabled = False
        ' Starts the parameter chain at step 1 with eeupframe set, so eeup_protocol keeps calling
        ' all_upload.
        UPLOADTYPEID = False
        eeupframe = True

        eeupdc = 1
        all_upload()
    End Sub
    Private Sub Datrep_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datrep.Enter
    End Sub
End Class
