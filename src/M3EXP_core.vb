''' <summary>
''' Holds the application's shared state and the helpers that move it between files, the main form
''' and the device. Settings, defaults and sensor descriptions are read from text files next to the
''' executable into public fields. The conversion functions turn pressures and temperatures into ADC
''' counts through the loaded coefficients and lookup table. Most *_tx routines only stage a write:
''' an address in dtREP.EADD, a value in dtREP.EDT, and dtREP.EEUPFLAG raised. The byte-by-byte
''' uploaders stage the next byte only once that flag is False again. ConnectionLog must run before
''' DisConnectionLog, which rewrites the file that ConnectionLog named.
''' </summary>
Module M3EXP_core
    Public PressSensFilePath As String
    Public TempSensFilePath As String
    Public TempCommTest As Object
    Public TempACommTest As Object
    Public PressCommUPTest As Object
    Public PressCommDOTest As Object
    Public PressACommTest As Object
    Public SessionLog As String
    ''' <summary>
    ''' SessionFile starts as the relative name "Dummy". ConnectionLog replaces it with the full
    ''' path that DisConnectionLog later rewrites.
    ''' </summary>
    Public SessionFile As String = "Dummy"

    ''' <summary>
    ''' pers supplies the producer name, application name, version and logo used by PrintReport,
    ''' LogReport and ConnectionLog.
    ''' </summary>
    Public pers As New VarApp.Applicazione
    Public MainVersionX As String = "4.1.7.1"

    Public LangDir As String = "Languages"
    Public SPDir As String = "Pressure Sensors"
    Public STDir As String = "Temperature Sensors"
    Public ToolsDir As String = "Tools"
    ''' <summary>
    ''' idecu holds eight spaces until a read fills it. id sends it one character per EEPROM
    ''' address, so its length limits how many characters that stage can send before Mid runs past
    ''' the end.
    ''' </summary>
    Public idecu As String = "        "
    Public idinst As String
    Public instdata As String
    Public utente As String
    ''' <summary>
    ''' Bitmask assembled by usbyte and staged for EEPROM address 16 by user_set.
    ''' </summary>
    Public usst As Integer
    Public diagfile As String = "diagram.pdf"
    Public presfile As String = "presentation.swf"
    Public scanned As Boolean = False
    Public LOCKEV As Boolean = True
    Public connected As Boolean
    Public LangFile As String = "Italiano"
    Public SPFile As String = ""
    Public STFile As String = ""
    Public DispBkColor As System.Drawing.Color
    Public DispLightColor As System.Drawing.Color = Drawing.Color.GreenYellow
    Public DispLightColorOff As System.Drawing.Color = Drawing.Color.DarkOliveGreen
    Public UPLOADTYPEID As Boolean
    Public DLON As Boolean
    Public IckT As Integer
    Public ComChar As String
    Public ComCharCountPostScaler As Integer
    Public ComCharStep As Integer
    Public coX As String
    Public COSESTEP As Integer
    Public SuccessPack As Integer
    Public FailedPack As Integer
    Public IntSpeed As String
    Public DataVX As Integer
    Public latenza As Integer
    Public Datainst As String
    Public InstllChar(15) As Char
    Public SernoChar(7) As Char
    Public InstdtChar(5) As Char
    Public RPM As Integer
    Public Mapv As Single
    Public Pgas As Single
    Public TGas As Integer
    Public TWat As Integer
    Public TjPet As Single
    Public TjGas As Single
    Public GasTrim As Single
    Public Lambda1 As Single
    Public Lambda2 As Single
    Public Tswap As Integer
    Public Tcold As Integer
    Public Pacv As Single
    Public Compressv As Single
    Public Comdepressv As Single
    ''' <summary>
    ''' StringUploadString is consumed from the front, one character per strup call.
    ''' StringUploadStart and StringUploadLenght let strup work out each character's address from
    ''' how much of the string remains.
    ''' </summary>
    Public StringUploadString As String
    Public StringUploadStart As Integer
    Public StringUploadLenght As Integer

    'EPROM
    Public DefTcomm As Boolean
    Public DefAcomm As Boolean
    Public DefAcommp As Boolean
    Public DefPressComm As Boolean
    Public DefDecComm As Boolean
    Public DefSound As Boolean
    Public DefTs As Integer
    Public DefTac As Integer
    ''' <summary>
    ''' These two are untyped, so after CaricaDef they hold the raw text lines, which RestoreDefault
    ''' copies straight into text boxes.
    ''' </summary>
    Public DefPacT As Object
    Public DefCommPressT As Object


    ''' <summary>
    ''' The pressure-sensor coefficients are declared without a type and start out holding Doubles.
    ''' ImpostaParametriSensorePressione replaces them with the raw strings read from the sensor
    ''' file, which is why the conversion functions pass them through Val, a parser that always
    ''' expects a period as the decimal separator.
    ''' </summary>
    Private PS_VS = 5.0
    Private PS_alfa = 0.00318
    Private PS_beta = -0.00353
    Private Vunit = 0.0203921568627451
    Public TCalfa = 3266
    Public TCbeta = 41

    ''' <summary>
    ''' Gauge ranges and marker steps. ImpostaParametriManometri overwrites them, in this order,
    ''' from the tools file.
    ''' </summary>
    Public MapMin = 0.2
    Public MapMax = 1.2
    Public MapMarkers = 0.2
    Public PrailMin = 0.0
    Public PrailMax = 2.5
    Public PrailMarkers = 0.5
    Public LambdaMin = 0.0
    Public LambdaMax = 1.0
    Public eupp As Single
    Public eunob As Integer
    Public TempMin As Integer = 0
    Public TempMax As Integer = 100
    Public TempMarkers = 25
    Public List As String()
    Public MapIndex As Integer
    Public PrailIndex As Integer
    Public RPMmax As Integer

    ''' <summary>
    ''' Maps each raw ADC byte (index 0 to 255) to a temperature. Until a temperature sensor file is
    ''' loaded every entry is 0, so GetTemp returns 0 for any input, and SetTemp returns 255 for 0
    ''' and 0 for anything else.
    ''' </summary>
    Public TEMPTABLE(255) As Byte


    ''' <summary>
    ''' Returns the language names found as *.dec_dict files in the Languages folder next to the
    ''' executable, or the single string "NC" on any failure, so callers receive either a String()
    ''' or a String.
    ''' </summary>
    Public Function OttieniLingueDisponibili()
        Try
            Dim elenco() As String
            Dim stringa As String

            stringa = System.IO.Path.Combine(My.Application.Info.DirectoryPath, LangDir)

            elenco = System.IO.Directory.GetFiles(stringa, "*.dec_dict")
            ' With no matching files the array is empty and the assignment to index 0 throws,
            ' which is how the Catch ends up returning "NC". When files exist, the "NC"
            ' placeholder is overwritten by the first name.
            Dim nomi(elenco.Length - 1) As String
            nomi(0) = "NC"
            Dim tronco As Integer
            Dim tronco2 As Integer
            Dim str
            Dim count As Integer
            tronco2 = Len(stringa)
            count = 0
            For Each str In elenco
                tronco = Len(str)
                ' Skips the folder plus its separator and drops the nine characters of
                ' ".dec_dict". For folder "C:\App\Languages" (16 chars) and file
                ' "C:\App\Languages\Italiano.dec_dict" (34 chars), Mid(str, 18, 34 - 26) gives
                ' "Italiano".
                nomi(count) = Mid(str, tronco2 + 2, tronco - (tronco2 + 10))
                count = count + 1
            Next
            OttieniLingueDisponibili = nomi
        Catch
            OttieniLingueDisponibili = "NC"
        End Try
    End Function
    ''' <summary>
    ''' Lists file names, extensions kept, from the Diagrams folder into a fixed six-slot array.
    ''' Fewer files leave the trailing slots Nothing; more than six throw inside the loop, and the
    ''' function then returns the string "NC".
    ''' </summary>
    Public Function OttieniSchemiDisponibili()
        Try
            Dim elenco() As String
            Dim stringa As String

            stringa = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Diagrams")

            elenco = System.IO.Directory.GetFiles(stringa, "*.*")

            Dim nomi(5) As String
            Dim tronco As Integer
            Dim tronco2 As Integer
            Dim str
            Dim count As Integer
            tronco2 = Len(stringa)
            count = 0
            For Each str In elenco
                tronco = Len(str)
                ' The length is the full path minus the folder and one separator, so the file name
                ' with its extension remains.
                nomi(count) = Mid(str, tronco2 + 2, tronco - (tronco2 + 1))
                count = count + 1
            Next
            OttieniSchemiDisponibili = nomi
        Catch
            OttieniSchemiDisponibili = "NC"
        End Try
    End Function
    ''' <summary>
    ''' Converts a pressure into the ADC count the sensor would produce, using supply PS_VS, slope
    ''' PS_alfa, offset PS_beta and the per-count step Vunit. It is the inverse of
    ''' GetPressFromADCVal.
    ''' </summary>
    Public Function GetADCValFromPress(ByVal press As Single) As Integer
        Dim TempRes As Integer

        If press.ToString <> "" Then
            Try
                Dim Alfa
                Dim Beta
                Dim Supply
                ' Assigning to an Integer rounds the scaled pressure, so inputs are quantised to
                ' hundredths before the formula; 1.234 becomes 123.
                TempRes = press * 100
                Alfa = Val(PS_alfa)
                Beta = Val(PS_beta)
                Supply = Val(PS_VS)

                ' With the built-in coefficients, an input of 1.0 gives 5 * (100 * 0.00318 -
                ' 0.00353) / 0.0203921568627451 ≈ 77.11, stored as 77.
                TempRes = Val((Supply * (TempRes * Alfa + Beta) / Vunit))
                ' Pressures that would give a negative count are clamped to 0. There is no upper
                ' clamp.
                If TempRes < 0 Then
                    TempRes = 0
                End If
                GetADCValFromPress = TempRes
            Catch

                GetADCValFromPress = 0
            End Try
        Else
        End If


    End Function

    ''' <summary>
    ''' Reverses GetADCValFromPress in four steps: counts to volts, volts to a ratio of the supply,
    ''' ratio to hundredths through the linear sensor law, then a division by 100. An input of 77
    ''' counts returns about 0.9986, so a round trip loses a little to the integer count.
    ''' </summary>
    Public Function GetPressFromADCVal(ByVal ADCVal As Integer) As Single
        Dim PressVal
        ' Zero or negative counts short-circuit to 0 rather than producing the negative pressure
        ' the offset would give.
        If ADCVal > 0 Then
            Dim VoltRatio As Single
            Dim Volt As Single
            Dim Supply As Single
            Volt = ADCVal * Vunit
            Supply = Val(PS_VS)
            VoltRatio = Volt / Supply
            PressVal = (VoltRatio - Val(PS_beta)) / Val(PS_alfa)

        Else
            PressVal = 0
        End If
        GetPressFromADCVal = PressVal / 100
    End Function

    ''' <summary>
    ''' Plain table lookup; the result is whatever ImpostaParametriSensoreTemperatura stored for
    ''' that raw byte.
    ''' </summary>
    Public Function GetTemp(ByVal adcval As Byte) As Integer
        GetTemp = TEMPTABLE(adcval)
    End Function

    ''' <summary>
    ''' Inverse lookup used before staging temperature thresholds. It scans all 256 entries without
    ''' stopping, so when several ADC values share a temperature the highest index wins, and a
    ''' temperature not in the table yields 0. The parameter is a Byte, so an Integer argument
    ''' outside 0 to 255 fails with an overflow before the scan.
    ''' </summary>
    Public Function SetTemp(ByVal temp As Byte) As Integer
        Dim i As Integer
        Dim result As Integer
        result = 0
        For i = 0 To 255
            If TEMPTABLE(i) = temp Then
                result = i
            End If
        Next
        SetTemp = result
    End Function

    ''' <summary>
    ''' Returns millivolts for a raw count, rounded to an integer; 255 gives 255 * 20.392... = 5200.
    ''' </summary>
    Public Function GetVolt(ByVal adcval As Byte) As Integer
        GetVolt = adcval * (Vunit * 1000)
    End Function

    ''' <summary>
    ''' Works like OttieniLingueDisponibili but for *.dec_ps files and without a Try, so a missing
    ''' folder throws to the caller. No matching files yield an empty array.
    ''' </summary>
    Public Function OttieniSensoriDisponibili()
        Dim elenco() As String
        Dim stringa As String

        ' This path already ends with a separator, so the Mid below starts one character earlier
        ' than in the other listers and removes only the seven characters of ".dec_ps".
        stringa = System.IO.Path.Combine(My.Application.Info.DirectoryPath, SPDir) & System.IO.Path.DirectorySeparatorChar

        elenco = System.IO.Directory.GetFiles(stringa, "*.dec_ps")
        Dim nomi(elenco.Length - 1) As String
        Dim tronco As Integer
        Dim tronco2 As Integer
        Dim str
        Dim count As Integer
        tronco2 = Len(stringa)
        count = 0
        For Each str In elenco
            tronco = Len(str)
            nomi(count) = Mid(str, tronco2 + 1, tronco - (tronco2 + 7))
            count = count + 1
        Next
        OttieniSensoriDisponibili = nomi
    End Function

    ''' <summary>
    ''' Loads the pressure-sensor coefficients from a .dec_ps file: a header line, then supply
    ''' voltage, alfa and beta, one per line. SPFile changes only when the header matches. Any I/O
    ''' failure is ignored silently and leaves the previous coefficients in force.
    ''' </summary>
    Public Sub ImpostaParametriSensorePressione(ByVal SPFileV As String)
        PressSensFilePath = My.Application.Info.DirectoryPath & "\" & SPDir & "\" & SPFileV & ".dec_ps"
        Dim Textfile As System.IO.StreamReader
        Try
            Textfile = New System.IO.StreamReader(PressSensFilePath)
            Dim texts As String
            texts = Textfile.ReadLine
            If (texts = "#DEC2001 Pressure Sensor Module") Then

                ' Stored as strings; the conversion functions apply Val to them on every call.
                PS_VS = Textfile.ReadLine
                PS_alfa = Textfile.ReadLine
                PS_beta = Textfile.ReadLine
                ' Vunit is not read from the file; it is reset to the built-in step each time a
                ' sensor is chosen.
                Vunit = 0.0203921568627451
                SPFile = SPFileV

            Else
                MsgBox("Sorry not valid pressure sensor file", MsgBoxStyle.Critical)
            End If
            Textfile.Close()
            Textfile = Nothing
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Fills TEMPTABLE from a .sen_tem file in the Temperature Sensors folder. STFile records the
    ''' chosen sensor only after the whole read succeeds.
    ''' </summary>
    Public Sub ImpostaParametriSensoreTemperatura(ByVal STFileV As String)
        TempSensFilePath = My.Application.Info.DirectoryPath & "\" & STDir & "\" & STFileV & ".sen_tem"
        Dim Textfile As System.IO.StreamReader
        Try
            Textfile = New System.IO.StreamReader(TempSensFilePath)
            Dim texts As String
            texts = Textfile.ReadLine
            Dim temp As Integer
            If (texts = texts) Then
                ' The first four lines are read and not used; the table data is everything after
                ' them.
                texts = Textfile.ReadLine
                texts = Textfile.ReadLine
                texts = Textfile.ReadLine
                ' Each of the first 256 characters of the remaining text becomes one table entry
                ' through its character code. If fewer than 256 characters remain, Mid returns an
                ' empty string and Asc throws. The Catch then closes the file, the table stays
                ' partly overwritten, and STFile keeps its old value.
                texts = Textfile.ReadToEnd
                For temp = 0 To 255
                    TEMPTABLE(temp) = Asc(Mid(texts, temp + 1, 1))
                Next
            Else
                MsgBox("Sorry not valid temperature sensor file", MsgBoxStyle.Critical)
            End If
            Textfile.Close()
            Textfile = Nothing
            STFile = STFileV
        Catch
            If Not Textfile Is Nothing Then Textfile.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads twelve gauge limits from Tools\Tools.dec_to after a fixed header, strictly in the
    ''' order below, so a new value in the file needs its read inserted at the matching position.
    ''' Val turns unparsable lines into 0, and TempMin and TempMax are rounded into Integers.
    ''' </summary>
    Public Sub ImpostaParametriManometri()
        Dim ToolsInitFilePath As String
        Dim Textfile As System.IO.StreamReader
        ToolsInitFilePath = My.Application.Info.DirectoryPath & "\" & ToolsDir & "\Tools.dec_to"
        Try
            Textfile = New System.IO.StreamReader(ToolsInitFilePath)
            Dim texts As String
            texts = Textfile.ReadLine
            If (texts = "#DEC2001 Tools Init Module") Then

                MapMin = Val(Textfile.ReadLine)
                MapMax = Val(Textfile.ReadLine)
                MapMarkers = Val(Textfile.ReadLine)
                PrailMin = Val(Textfile.ReadLine)
                PrailMax = Val(Textfile.ReadLine)
                PrailMarkers = Val(Textfile.ReadLine)
                LambdaMin = Val(Textfile.ReadLine)
                LambdaMax = Val(Textfile.ReadLine)
                TempMin = Val(Textfile.ReadLine)
                TempMax = Val(Textfile.ReadLine)
                TempMarkers = Val(Textfile.ReadLine)
                RPMmax = Val(Textfile.ReadLine)
            Else
                MsgBox("Sorry not valid tools init file", MsgBoxStyle.Critical)
            End If
            Textfile.Close()
            Textfile = Nothing
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Copies the diagram names into the six scl labels on M3EXP. When OttieniSchemiDisponibili
    ''' returns the string "NC", the assignment to the String array fails and the labels keep their
    ''' previous text.
    ''' </summary>
    Public Sub aggiornaschemi()
        Try
            Dim schemi(5) As String
            schemi = OttieniSchemiDisponibili()
            M3EXP.scl1.Text = schemi(0)
            M3EXP.scl2.Text = schemi(1)
            M3EXP.scl3.Text = schemi(2)
            M3EXP.scl4.Text = schemi(3)
            M3EXP.scl5.Text = schemi(4)
            M3EXP.scl6.Text = schemi(5)
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Writes init.ini next to the executable, one value per line: the header, four file names,
    ''' then the checkbox states and RadioButton1 as True/False. CaricaIni reads the same lines in
    ''' the same order, so both lists must change together.
    ''' </summary>
    Public Sub SalvaIni()
        Dim textfile As System.IO.StreamWriter
        ' The writer is created outside the Try, so a failure to open the file reaches the caller.
        ' Write errors are swallowed, and the Finally still closes the file.
        textfile = New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\init.ini")
        Try
            textfile.WriteLine("#Init File")
            textfile.WriteLine(diagfile)
            textfile.WriteLine(presfile)
            textfile.WriteLine(LangFile)
            textfile.WriteLine(SPFile)
            textfile.WriteLine(M3EXP.CheckBox1.Checked)
            textfile.WriteLine(M3EXP.CheckBox2.Checked)
            textfile.WriteLine(M3EXP.CheckBox3.Checked)
            textfile.WriteLine(M3EXP.CheckBox4.Checked)
            textfile.WriteLine(M3EXP.CheckBox5.Checked)
            textfile.WriteLine(M3EXP.CheckBox6.Checked)
            textfile.WriteLine(M3EXP.CheckBox7.Checked)
            textfile.WriteLine(M3EXP.CheckBox8.Checked)
            textfile.WriteLine(M3EXP.CheckBox9.Checked)
            textfile.WriteLine(M3EXP.CheckBox10.Checked)
            textfile.WriteLine(M3EXP.CheckBox11.Checked)
            textfile.WriteLine(M3EXP.CheckBox12.Checked)
            textfile.WriteLine(M3EXP.CheckBox15.Checked)
            textfile.WriteLine(M3EXP.CheckBox16.Checked)
            textfile.WriteLine(M3EXP.RadioButton1.Checked)

        Catch
        Finally
            textfile.Close()
            textfile = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Restores what SalvaIni wrote; each True/False line is converted implicitly into a Checked
    ''' value.
    ''' </summary>
    Public Sub CaricaIni()
        Dim Textfile As System.IO.StreamReader
        Try
            Textfile = New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\init.ini")
            Dim texts As String
            texts = Textfile.ReadLine
            If (texts = "#Init File") Then
                ' A line that is not a valid Boolean throws and stops loading there, so the
                ' remaining controls keep their current state; the Finally closes the file either
                ' way. A missing file is caught by the outer Try with no message.
                Try
                    diagfile = Textfile.ReadLine
                    presfile = Textfile.ReadLine
                    LangFile = Textfile.ReadLine
                    ' SPFile is only recorded here; the sensor coefficients are loaded only when
                    ' ImpostaParametriSensorePressione is called with it.
                    SPFile = Textfile.ReadLine
                    M3EXP.CheckBox1.Checked = Textfile.ReadLine
                    M3EXP.CheckBox2.Checked = Textfile.ReadLine
                    M3EXP.CheckBox3.Checked = Textfile.ReadLine
                    M3EXP.CheckBox4.Checked = Textfile.ReadLine
                    M3EXP.CheckBox5.Checked = Textfile.ReadLine
                    M3EXP.CheckBox6.Checked = Textfile.ReadLine
                    M3EXP.CheckBox7.Checked = Textfile.ReadLine
                    M3EXP.CheckBox8.Checked = Textfile.ReadLine
                    M3EXP.CheckBox9.Checked = Textfile.ReadLine
                    M3EXP.CheckBox10.Checked = Textfile.ReadLine
                    M3EXP.CheckBox11.Checked = Textfile.ReadLine
                    M3EXP.CheckBox12.Checked = Textfile.ReadLine
                    M3EXP.CheckBox15.Checked = Textfile.ReadLine
                    M3EXP.CheckBox16.Checked = Textfile.ReadLine
                    M3EXP.RadioButton1.Checked = Textfile.ReadLine

                Catch
                Finally
                    Textfile.Close()
                    Textfile = Nothing
                End Try

            Else
                Textfile.Close()
                MsgBox("Sorry not valid init file", MsgBoxStyle.Critical)
            End If

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Saves the default settings to defaults.def in the order CaricaDef reads them: booleans as
    ''' True/False, the rest as their text.
    ''' </summary>
    Public Sub SalvaDef()
        Dim textfile As System.IO.StreamWriter
        textfile = New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\defaults.def")
        Try
            textfile.WriteLine("#Defaults File")
            textfile.WriteLine(DefTcomm)
            textfile.WriteLine(DefAcomm)
            textfile.WriteLine(DefAcommp)
            textfile.WriteLine(DefPressComm)
            textfile.WriteLine(DefDecComm)
            textfile.WriteLine(DefSound)
            textfile.WriteLine(DefTs)
            textfile.WriteLine(DefTac)
            textfile.WriteLine(DefCommPressT)
            textfile.WriteLine(DefPacT)
        Catch
        Finally
            textfile.Close()
            textfile = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Reads defaults.def only if it exists, so on a first run every Def field keeps its initial
    ''' value. A conversion failure stops the reading partway, as in CaricaIni.
    ''' </summary>
    Public Sub CaricaDef()
        Dim Textfile As System.IO.StreamReader
        Try
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\defaults.def") Then
                Textfile = New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\defaults.def")
                Dim texts As String
                texts = Textfile.ReadLine
                If (texts = "#Defaults File") Then
                    Try
                        DefTcomm = Textfile.ReadLine
                        DefAcomm = Textfile.ReadLine
                        DefAcommp = Textfile.ReadLine
                        DefPressComm = Textfile.ReadLine
                        DefDecComm = Textfile.ReadLine
                        DefSound = Textfile.ReadLine
                        DefTs = Textfile.ReadLine
                        DefTac = Textfile.ReadLine
                        DefCommPressT = Textfile.ReadLine
                        DefPacT = Textfile.ReadLine
                    Catch
                    Finally
                        Textfile.Close()
                        Textfile = Nothing
                    End Try
                Else
                    Textfile.Close()
                    MsgBox("Sorry not valid def file", MsgBoxStyle.Critical)
                End If
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Stages the switch temperature for EEPROM address 1. When tcomm is checked, the entered
    ''' temperature becomes the ADC byte whose table entry matches it; otherwise the fixed 250 is
    ''' staged. eeupdc tells which staged setting this is: 2 here, rising to 7 in acompress_tx.
    ''' </summary>
    Public Sub ttres_tx()
        dtREP.EADD = 1
        ' Val stops at the first non-numeric character and yields 0 for empty text; the Double is
        ' then rounded into the Integer field.
        Tswap = Val(M3EXP.ts.Text)
        Dim tswapx As Integer
        If M3EXP.tcomm.Checked Then
            tswapx = SetTemp(Tswap)
        Else
            tswapx = 250
        End If
        dtREP.EDT = tswapx
        dtREP.EEUPFLAG = True
        dtREP.eeupdc = 2

    End Sub

    ''' <summary>
    ''' Same scheme as ttres_tx for tac and acomm, staged at address 2 with eeupdc 3.
    ''' </summary>
    Public Sub tcold_tx()

        dtREP.EADD = 2
        Tcold = Val(M3EXP.tac.Text)
        Dim tcoldx As Integer
        If M3EXP.acomm.Checked Then
            tcoldx = SetTemp(Tcold)
        Else
            tcoldx = 250
        End If
        dtREP.EDT = tcoldx
        dtREP.EEUPFLAG = True
        dtREP.eeupdc = 3

    End Sub

    ''' <summary>
    ''' usbyte runs first because it rebuilds usst from the current checkboxes; the mask goes to
    ''' address 16.
    ''' </summary>
    Public Sub user_set()
        usbyte()
        dtREP.EADD = 16
        dtREP.EDT = usst
        dtREP.EEUPFLAG = True
        dtREP.eeupdc = 4
    End Sub

    ''' <summary>
    ''' Addresses 17 (here) and 18 (depressup_tx) receive the ADC counts for Compressv and
    ''' Comdepressv, each converted by GetADCValFromPress.
    ''' </summary>
    Public Sub pressup_tx()
        dtREP.EADD = 17
        dtREP.EDT = GetADCValFromPress(Compressv)
        dtREP.EEUPFLAG = True
        dtREP.eeupdc = 5
    End Sub

    Public Sub depressup_tx()
        dtREP.EADD = 18
        dtREP.EDT = GetADCValFromPress(Comdepressv)
        dtREP.EEUPFLAG = True
        dtREP.eeupdc = 6
    End Sub

    ''' <summary>
    ''' An empty tacp box stages 0. Otherwise Pacv + 1 is converted, so 0.5 is encoded as the count
    ''' for 1.5: about 116.09, stored as 116.
    ''' </summary>
    Public Sub acompress_tx()
        dtREP.EADD = 19
        If M3EXP.tacp.Text = "" Then
            dtREP.EDT = 0
        Else
            dtREP.EDT = GetADCValFromPress(Pacv + 1)
        End If
        dtREP.EEUPFLAG = True
        dtREP.eeupdc = 7
    End Sub

    ''' <summary>
    ''' The first call builds a three-character string from today's day, month and year minus 2000,
    ''' each as a character code (day 15 gives Chr(15)), aimed at addresses 241 to 243. Later calls
    ''' hand off to strup while characters remain.
    ''' </summary>
    Public Sub InstUpload()
        If Len(StringUploadString) > 0 Then
            strup()
        Else
            StringUploadString = Chr(Val(Format(Now, "dd"))) & Chr(Val(Format(Now, "MM"))) & Chr(Val(Format(Now, "yyyy") - 2000))

            StringUploadLenght = 3
            StringUploadStart = 241
            ' dateupflag marks the date upload as running; DATEUPLOAD clears it once the string is
            ' empty.
            dtREP.dateupflag = True
            dtREP.instdtupflag = False
            dtREP.EEUPFLAG = True
        End If

    End Sub

    ''' <summary>
    ''' Drains StringUploadString through strup. Once it is empty, clears dateupflag and re-enables
    ''' the form, both buttons and Timer2.
    ''' </summary>
    Public Sub DATEUPLOAD()
        If Len(StringUploadString) > 0 Then
            strup()
        Else
            dtREP.dateupflag = False
            M3EXP.Enabled = True
            M3EXP.WriteButton.Enabled = True
            M3EXP.ReadButton.Enabled = True
            M3EXP.Timer2.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Stages the next character only after the previous write has been taken (EEUPFLAG False),
    ''' then always calls dtREP.eeup_protocol. The address grows with the characters already sent:
    ''' with start 241 and length 3, the characters go to 241, 242 and 243 as the string shrinks.
    ''' </summary>
    Public Sub strup()
        If dtREP.EEUPFLAG = False Then
            dtREP.EADD = (StringUploadStart) + (StringUploadLenght - Len(StringUploadString))
            dtREP.EDT = Asc(Mid(StringUploadString, 1, 1))
            StringUploadString = Mid(StringUploadString, 2)
            dtREP.EEUPFLAG = True
        End If
        dtREP.eeup_protocol()
    End Sub

    ''' <summary>
    ''' Called repeatedly. Each time no write is pending, it advances ecount (a 1-based position)
    ''' and lets the current STATSTEP stage the next byte: 0 for idecu, 1 for idinst, 2 for
    ''' Datainst. From STATSTEP 3 on nothing is staged.
    ''' </summary>
    Public Sub idupload()
        If dtREP.EEUPFLAG = False Then
            dtREP.ecount = dtREP.ecount + 1
            Select Case dtREP.STATSTEP
                Case 0
                    id(dtREP.ecount)
                Case 1
                    instid(dtREP.ecount)
                Case 2
                    data(dtREP.ecount)
                Case 3
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Stages character i of idecu at stadd + i - 1. The stage ends in three cases: idck is
    ''' unchecked, the address reaches one past spadd, or Mid runs past the string and Asc throws.
    ''' Ending resets ecount, EADD and eeupframe and moves STATSTEP on.
    ''' </summary>
    Public Sub id(ByVal i As Integer)

        Try
            If dtREP.idck.Checked = False Then
                GoTo rtndat
            End If
            dtREP.EDT = Asc(Mid(idecu, i, 1))
            dtREP.EEUPFLAG = True
            dtREP.EADD = dtREP.stadd + (i - 1)

            If dtREP.EADD = dtREP.spadd + 1 Then
                GoTo rtndat
            End If
            Exit Sub
rtndat:
            dtREP.eeupframe = False
            dtREP.ecount = 0
            dtREP.EADD = 0
            dtREP.STATSTEP = dtREP.STATSTEP + 1
            Exit Sub
        Catch
            dtREP.eeupframe = False
            dtREP.ecount = 0
            dtREP.EADD = 0
            dtREP.STATSTEP = dtREP.STATSTEP + 1
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme as id for idinst, but without a checkbox gate. On normal completion it also
    ''' closes the PPI window; the Catch path does not.
    ''' </summary>
    Public Sub instid(ByVal i As Integer)
        Try
            dtREP.EEUPFLAG = True
            dtREP.EADD = (dtREP.stadd) + (i - 1)
            dtREP.EDT = Asc(Mid(idinst, i, 1))
            If dtREP.EADD = dtREP.spadd + 1 Then
                dtREP.eeupframe = False
                dtREP.ecount = 0
                dtREP.EADD = 0
                PPI.Close()
                dtREP.STATSTEP = dtREP.STATSTEP + 1
            End If
            Exit Sub
        Catch
            dtREP.eeupframe = False
            dtREP.ecount = 0
            dtREP.EADD = 0
            dtREP.EDT = 0
            dtREP.STATSTEP = dtREP.STATSTEP + 1

        End Try
    End Sub
    ''' <summary>
    ''' Stages Datainst two digits at a time: position i reads characters 2i-1 and 2i, so "1234"
    ''' gives 12 then 34. Past the end Val returns 0 without throwing, so only an unchecked iddt or
    ''' the address reaching spadd + 1 ends the stage.
    ''' </summary>
    Public Sub data(ByVal i As Integer)
        Try
            Dim datata As Integer
            Dim datastring As String
            If dtREP.iddt.Checked = False Then
                GoTo rtndat
            End If
            dtREP.EEUPFLAG = True
            dtREP.EADD = (dtREP.stadd) + (i - 1)
            datastring = Datainst
            datata = Val(Mid(datastring, (i * 2) - 1, 2))
            dtREP.EDT = datata
            If dtREP.EADD = dtREP.spadd + 1 Then
                GoTo rtndat
            End If
            Exit Sub
rtndat:
            dtREP.eeupframe = False
            dtREP.ecount = 0
            dtREP.EADD = 0
            dtREP.STATSTEP = dtREP.STATSTEP + 1
            Exit Sub
        Catch
            dtREP.eeupframe = False
            dtREP.ecount = 0
            dtREP.EADD = 0
            dtREP.STATSTEP = dtREP.STATSTEP + 1
        End Try
    End Sub
    ''' <summary>
    ''' Builds the user-settings mask: sound 1, presscomm 2, deccomm 4, acommp 128, plus 64, 32, 16,
    ''' 8 or 4 for LSC index 0 to 4. Sound and presscomm with index 1 give 1 + 2 + 32 = 35. No
    ''' selection (index -1) adds nothing.
    ''' </summary>
    Public Sub usbyte()
        usst = 0
        If M3EXP.ssound.Checked Then usst = usst + 1
        If M3EXP.presscomm.Checked Then usst = usst + 2
        If M3EXP.deccomm.Checked Then usst = usst + 4
        If M3EXP.acommp.Checked Then usst = usst + 128
        Select Case M3EXP.LSC.SelectedIndex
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
    ''' <summary>
    ''' Prepares a parameter read: shows PPI without its progress bar and blanks the identity fields
    ''' on the form and in dtREP. It also zeroes the thresholds and clears the checkboxes, so no
    ''' earlier values remain if the read fails. It then sets dtREP.COMTX to 52 and starts Timer3
    ''' and readtime.
    ''' </summary>
    Public Sub ReadParam()
        PPI.Show()
        PPI.ProgressBar1.Visible = False
        PPI.Label1.Text = "Reading settings.."
        idecu = "        "
        M3EXP.serno.Text = "-"
        M3EXP.instdt.Text = "-"
        M3EXP.instll.Text = "-"
        M3EXP.HWV.Text = "-"
        M3EXP.FWV.Text = "-"
        dtREP.IDECU = ""
        dtREP.DATINST = ""
        dtREP.IDINST = ""
        dtREP.FWV = ""
        dtREP.HWV = ""

        Tswap = 0
        Tcold = 0
        Compressv = 0
        Comdepressv = 0

        M3EXP.tcomm.Checked = False
        M3EXP.acomm.Checked = False
        M3EXP.acommp.Checked = False
        M3EXP.presscomm.Checked = False
        M3EXP.deccomm.Checked = False
        M3EXP.ssound.Checked = False

        dtREP.COMTX = 52
        M3EXP.Timer3.Enabled = True
        M3EXP.readtime.Start()
        M3EXP.readtime.Enabled = True
        M3EXP.txled.Image = My.Resources.Resource.led_piccolo_rosso
    End Sub

    ''' <summary>
    ''' Copies the Def fields into the form. compresst and comdepresst both receive DefCommPressT,
    ''' and DefTs and DefTac are shown as text.
    ''' </summary>
    Public Sub RestoreDefault()
        M3EXP.tcomm.Checked = DefTcomm
        M3EXP.acomm.Checked = DefAcomm
        M3EXP.acommp.Checked = DefAcommp
        M3EXP.presscomm.Checked = DefPressComm
        M3EXP.deccomm.Checked = DefDecComm
        M3EXP.ssound.Checked = DefSound
        M3EXP.ts.Text = DefTs
        M3EXP.tac.Text = DefTac
        M3EXP.compresst.Text = DefCommPressT
        M3EXP.comdepresst.Text = DefCommPressT
        M3EXP.tacp.Text = DefPacT
    End Sub

    ''' <summary>
    ''' PrintPage handler that lays out a single page: the logo at the top-left margin, the
    ''' application header to its right, and the rapp labels and text boxes below the logo.
    ''' e.HasMorePages is never set, so printing ends after this page.
    ''' </summary>
    Public Sub PrintReport(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Static CHARS_ALREADY_PRINTED As Integer
        Static CHARS_ALREADY_PRINTED2 As Integer
        Dim printFont As New Font("Verdana", 14)
        Dim linesPerPage As Integer
        Dim xPos As Integer
        Dim yPos As Integer
        Dim hArea As Integer
        Dim wArea As Integer
        Dim rectArea As RectangleF
        Dim rectArea2 As RectangleF
        Dim rectArea3 As RectangleF
        Dim rectArea4 As RectangleF
        Dim stringToPrint As String
        Dim charsFitted, linesFilled As Integer
        Dim fmt As StringFormat
        Dim pageSetup As Printing.PageSettings = M3EXP.PrintDocument1.DefaultPageSettings

        ' Calculate the area in which we can print (handle landscape settings)
        hArea = pageSetup.PaperSize.Height - pageSetup.Margins.Top - pageSetup.Margins.Bottom
        wArea = pageSetup.PaperSize.Width - pageSetup.Margins.Left - pageSetup.Margins.Right
        xPos = pageSetup.Margins.Left
        yPos = pageSetup.Margins.Top
        pageSetup = Nothing
        ' Page geometry comes from the form's PrintDocument1 default settings, not from e. Width
        ' and height are swapped for landscape so that the text area follows the printed
        ' orientation.
        If M3EXP.PrintDocument1.DefaultPageSettings.Landscape Then
            Dim temp As Integer
            temp = hArea
            hArea = wArea
            wArea = temp
        End If
        ' Calculate the number of lines per page.
        linesPerPage = hArea / printFont.Height
        rectArea = New RectangleF(xPos, yPos, wArea, hArea)
        fmt = New StringFormat(StringFormatFlags.LineLimit)
        'Set Default Test and Font
        stringToPrint = pers.nome_produttore & " - " & pers.nome_applicazione & " - " & pers.versione
        stringToPrint += vbCrLf & "Report ECU"
        stringToPrint += vbCrLf & Format(Now, "dd/MM/yyyy HH:mm.ss")

        e.Graphics.DrawImage(pers.LogoProd.Image, xPos, yPos)
        ' The header rectangle starts 100 units right of the logo and is narrowed by the same
        ' amount, so the text does not overlap the image.
        rectArea2 = New RectangleF(xPos + 100 + pers.LogoProd.Image.Width, yPos, wArea - pers.LogoProd.Image.Width - 100, hArea)
        e.Graphics.MeasureString(Mid(stringToPrint, CHARS_ALREADY_PRINTED + 1), printFont, New SizeF(wArea, hArea), fmt, charsFitted, linesFilled)
        e.Graphics.DrawString(Mid(stringToPrint, CHARS_ALREADY_PRINTED + 1), printFont, Brushes.Black, rectArea2, fmt)
        CHARS_ALREADY_PRINTED += charsFitted
        ' The Static offsets are reset right after use, so every call prints each block from its
        ' first character.
        CHARS_ALREADY_PRINTED = 0

        ' The body starts 30 units below the bottom of the logo.
        rectArea3 = New RectangleF(xPos, yPos + pers.LogoProd.Image.Height + 30, wArea, hArea)

        Dim tmpFont1 As New Font("Verdana", 9, FontStyle.Bold)
        stringToPrint = vbCrLf
        stringToPrint += vbCrLf
        stringToPrint += vbCrLf
        stringToPrint += vbCrLf & rapp.Label1.Text
        stringToPrint += vbCrLf & rapp.Label2.Text
        stringToPrint += vbCrLf & rapp.Label3.Text
        stringToPrint += vbCrLf & rapp.Label4.Text
        stringToPrint += vbCrLf & rapp.Label5.Text
        stringToPrint += vbCrLf & rapp.Label6.Text
        stringToPrint += vbCrLf & rapp.Label7.Text
        stringToPrint += vbCrLf & rapp.Label8.Text
        stringToPrint += vbCrLf & rapp.Label9.Text
        stringToPrint += vbCrLf & rapp.Label10.Text
        stringToPrint += vbCrLf & rapp.Label12.Text & " : " & rapp.TextBox2.Text
        stringToPrint += vbCrLf & rapp.Label13.Text & " : " & rapp.TextBox3.Text
        stringToPrint += vbCrLf & rapp.Label14.Text & " : " & rapp.TextBox1.Text

        e.Graphics.MeasureString(Mid(stringToPrint, CHARS_ALREADY_PRINTED2 + 1), tmpFont1, New SizeF(wArea, hArea), fmt, charsFitted, linesFilled)
        e.Graphics.DrawString(Mid(stringToPrint, CHARS_ALREADY_PRINTED2 + 1), tmpFont1, Brushes.Black, rectArea3, fmt)
        CHARS_ALREADY_PRINTED2 = 0

        Dim tmpFont As New Font("Verdana", 9, FontStyle.Regular)
        stringToPrint = ""
        stringToPrint += vbCrLf
        stringToPrint += vbCrLf
        e.Graphics.MeasureString(Mid(stringToPrint, CHARS_ALREADY_PRINTED2 + 1), tmpFont, New SizeF(wArea, hArea), fmt, charsFitted, linesFilled)
        e.Graphics.DrawString(Mid(stringToPrint, CHARS_ALREADY_PRINTED2 + 1), tmpFont, Brushes.Black, rectArea3, fmt)
        CHARS_ALREADY_PRINTED2 += charsFitted

        CHARS_ALREADY_PRINTED2 = 0
        stringToPrint = ""
        stringToPrint += vbCrLf
        stringToPrint += vbCrLf

        rectArea4 = New RectangleF(xPos + 300, yPos + pers.LogoProd.Image.Height + 30, wArea - 300, hArea)


        e.Graphics.MeasureString(Mid(stringToPrint, CHARS_ALREADY_PRINTED2 + 1), tmpFont, New SizeF(wArea, hArea), fmt, charsFitted, linesFilled)
        e.Graphics.DrawString(Mid(stringToPrint, CHARS_ALREADY_PRINTED2 + 1), tmpFont, Brushes.Black, rectArea4, fmt)
        CHARS_ALREADY_PRINTED2 += charsFitted
        ' Only the fonts created here are disposed; the logo and the text belong to pers and rapp.
        printFont.Dispose()
        tmpFont1.Dispose()
        tmpFont.Dispose()

    End Sub

    ''' <summary>
    ''' Writes the same report, a title, date and time followed by rapp's labels and three text
    ''' boxes, to two files. One goes under Logs\Reports next to the executable, the other under the
    ''' user's Documents folder in a subfolder named after the application. Each file name carries a
    ''' timestamp and the serial number text. Now is read separately for each name, so the two can
    ''' differ by a second. There is no Try, so I/O errors reach the caller.
    ''' </summary>
    Public Sub LogReport()
        Dim Textfile As System.IO.StreamWriter
        Dim Textfile2 As System.IO.StreamWriter
        If Not (System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Logs\Reports\")) Then
            MkDir(My.Application.Info.DirectoryPath & "\Logs\Reports\")
        End If
        Textfile = New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\Logs\Reports\" & "Report " & Format(Now, "ddMMyy_HHmmss") & " with " & M3EXP.serno.Text & ".txt")
        Textfile.WriteLine(pers.nome_applicazione & " - Report Logs Generator")
        Textfile.WriteLine(Format(Now, "dd/MM/yyyy"))
        Textfile.WriteLine(Format(Now, "HH:mm:ss"))

        Textfile.WriteLine(rapp.Label1.Text)
        Textfile.WriteLine(rapp.Label2.Text)
        Textfile.WriteLine(rapp.Label3.Text)
        Textfile.WriteLine(rapp.Label4.Text)
        Textfile.WriteLine(rapp.Label5.Text)
        Textfile.WriteLine(rapp.Label6.Text)
        Textfile.WriteLine(rapp.Label7.Text)
        Textfile.WriteLine(rapp.Label8.Text)
        Textfile.WriteLine(rapp.Label9.Text)
        Textfile.WriteLine(rapp.Label10.Text)
        Textfile.WriteLine(rapp.Label12.Text & " : " & rapp.TextBox2.Text)
        Textfile.WriteLine(rapp.Label13.Text & " : " & rapp.TextBox3.Text)
        Textfile.WriteLine(rapp.Label14.Text & " : " & rapp.TextBox1.Text)
        Textfile.Close()
        Textfile = Nothing

        If Not (System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & pers.nome_applicazione & "\Reports\")) Then
            MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & pers.nome_applicazione & "\Reports\")
        End If
        Textfile2 = New System.IO.StreamWriter(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & pers.nome_applicazione & "\Reports\" & "Report " & Format(Now, "ddMMyy_HHmmss") & " with " & M3EXP.serno.Text & ".txt")
        Textfile2.WriteLine(pers.nome_applicazione & " - Report Logs Generator")
        Textfile2.WriteLine(Format(Now, "dd/MM/yyyy"))
        Textfile2.WriteLine(Format(Now, "HH:mm:ss"))

        Textfile2.WriteLine(rapp.Label1.Text)
        Textfile2.WriteLine(rapp.Label2.Text)
        Textfile2.WriteLine(rapp.Label3.Text)
        Textfile2.WriteLine(rapp.Label4.Text)
        Textfile2.WriteLine(rapp.Label5.Text)
        Textfile2.WriteLine(rapp.Label6.Text)
        Textfile2.WriteLine(rapp.Label7.Text)
        Textfile2.WriteLine(rapp.Label8.Text)
        Textfile2.WriteLine(rapp.Label9.Text)
        Textfile2.WriteLine(rapp.Label10.Text)
        Textfile2.WriteLine(rapp.Label12.Text & " : " & rapp.TextBox2.Text)
        Textfile2.WriteLine(rapp.Label13.Text & " : " & rapp.TextBox3.Text)
        Textfile2.WriteLine(rapp.Label14.Text & " : " & rapp.TextBox1.Text)
        Textfile2.Close()
        Textfile2 = Nothing
    End Sub

    Public Sub ConnectionLog()
        Try
            Dim textfile As System.IO.StreamWriter
            If Not (System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Logs\Connections\")) Then
                MkDir(My.Application.Info.DirectoryPath & "\Logs\Connections\")
            End If
            SessionLog = pers.nome_applicazione & " - Connection Logs Generator" & vbCrLf & "Session Start : " & Format(Now, "dd/MM/yyyy @ " & Format(Now, "HH:mm:ss")) & vbCrLf & "ECU : " & M3EXP.serno.Text & vbCrLf & "Hardware Version : " & M3EXP.HWV.Text & " - Software Version :" & M3EXP.FWV.Text & vbCrLf & "Fitter : " & M3EXP.instll.Text & vbCrLf & "Fitting Data : " & M3EXP.instdt.Text
            SessionFile = My.Application.Info.DirectoryPath & "\Logs\Connections\" & "Connection " & Format(Now, "ddMMyy_HHmmss") & " with " & M3EXP.serno.Text & ".txt"
            textfile = New System.IO.StreamWriter(SessionFile)
            textfile.WriteLine(SessionLog)
            textfile.Close()
            textfile = Nothing
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Appends the close time to SessionLog and rewrites SessionFile from scratch with the whole
    ''' text, so it depends on ConnectionLog having set both. Without that, it writes to the
    ''' relative name "Dummy". It is not wrapped in a Try.
    ''' </summary>
    Public Sub DisConnectionLog()
        Dim textfile As System.IO.StreamWriter

        If Not (System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Logs\Connections\")) Then
            MkDir(My.Application.Info.DirectoryPath & "\Logs\Connections\")
        End If
        SessionLog = SessionLog & vbCrLf & "Session closed : " & Format(Now, "dd/MM/yyyy @ " & Format(Now, "HH:mm:ss"))
        textfile = New System.IO.StreamWriter(SessionFile)
        textfile.WriteLine(SessionLog)
        textfile.Close()
        textfile = Nothing
    End Sub


End Module
