Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class M3EXP
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Necessario per Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach with a Handles clause, and assigning a new control to
    ''' the field moves those handlers to it. This region belongs to the Windows Forms Designer,
    ''' which can rewrite it, so edits belong in the designer rather than here.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Holds two items in this order: the progress bar ToolStripStatusLabel1, sized 150 by 16, and
    ''' then ToolStripStatusLabel3.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' Built with Me.components, so it belongs to that container; InitializeComponent sets no
    ''' tooltip text on any control.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents frame_monitor As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both radio buttons sit in MonitFrame, so checking one unchecks the other; RadioButton2
    ''' ("Scroll") starts checked and RadioButton1 ("Point") starts clear.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents frame_iniezione As System.Windows.Forms.GroupBox
    Friend WithEvents frame_commutatore As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents v4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents v3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents vs As System.Windows.Forms.PictureBox
    Friend WithEvents rs As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents v2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents v1 As System.Windows.Forms.PictureBox
    Friend WithEvents r1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Caption "Sensor" with Tag "PressureSensor", placed at the same height as ComboBox4, the list
    ''' it labels.
    ''' </summary>
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents STATOLAB As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each value label (serno, instll, instdt, HWV, FWV) starts as "-" at x 115 in GroupBox8, on
    ''' the same row as its caption on the left (Label15, Label17, Label18, labelhw, labelfw).
    ''' </summary>
    Friend WithEvents HWV As System.Windows.Forms.Label
    Friend WithEvents instdt As System.Windows.Forms.Label
    Friend WithEvents instll As System.Windows.Forms.Label
    Friend WithEvents serno As System.Windows.Forms.Label
    ''' <summary>
    ''' This box and the one below are CheckBoxes, so their state is a plain on/off Checked value.
    ''' </summary>
    Friend WithEvents ssound As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' With Appearance.Button this CheckBox draws as a push button that stays pressed while
    ''' Checked, so one control serves as both the connect and the disconnect toggle.
    ''' </summary>
    Friend WithEvents connect As System.Windows.Forms.CheckBox
    Friend WithEvents FWV As System.Windows.Forms.Label
    ''' <summary>
    ''' WriteButton and ReadButton are both built with Enabled False, and nothing in
    ''' InitializeComponent turns them on.
    ''' </summary>
    Friend WithEvents WriteButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Button4 is captioned "ECU identity" and Button2 "Report"; they form the lower button row in
    ''' GroupBox8.
    ''' </summary>
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ReadButton As System.Windows.Forms.Button
    ''' <summary>
    ''' DropDownList style, and InitializeComponent adds no items, so it is empty when the form is
    ''' built; ComboBox2 next to the "Language" caption is set up the same way.
    ''' </summary>
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' DropDownList holding "1" to "5", so SelectedIndex is one less than the level shown (picking
    ''' "3" gives 2) and stays -1 until a choice is made.
    ''' </summary>
    Friend WithEvents LSC As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The serial port is picked from this list rather than typed in.
    ''' </summary>
    Friend WithEvents PortID As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Unit label "°C" for the first setup row; it starts hidden together with the rest of that
    ''' row's value controls.
    ''' </summary>
    Friend WithEvents lblu0 As System.Windows.Forms.Label
    Friend WithEvents lblcnt0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Eleven entries from "20" to "70" in steps of 5, so index 4 is "40". The style is the default
    ''' DropDown rather than DropDownList, so typed text outside the list is also accepted. It
    ''' starts disabled and hidden.
    ''' </summary>
    Friend WithEvents ts As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Despite its name, this field is a ToolStripProgressBar, so it has Value, Minimum and
    ''' Maximum, not the label members of its neighbours.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Second item of StatusStrip1, after the progress bar.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A 730 by 690 box at x 505 holding the four dials with their readouts, the trim row, both
    ''' charts and the series checkboxes.
    ''' </summary>
    Friend WithEvents MonitFrame As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The readings in the next groups are shown on KineticaRT Dial controls, each paired with a
    ''' Label (for example e_rpm next to contagiri) for the numeric value.
    ''' </summary>
    Friend WithEvents Termometro_acqua As KineticaRT.Controls.Dial
    Friend WithEvents termometro_gas As KineticaRT.Controls.Dial
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents manometro_gas As KineticaRT.Controls.Dial
    Friend WithEvents manometro_map As KineticaRT.Controls.Dial
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Centered readout that starts as "-", under the contagiri dial captioned "RPM x100"; emap,
    ''' epgas, etrid and etgas do the same under the other dials.
    ''' </summary>
    Friend WithEvents e_rpm As System.Windows.Forms.Label
    Friend WithEvents contagiri As KineticaRT.Controls.Dial
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' bkbutt0 to bkbutt4 are 8 by 14 GreenYellow markers at x 138, one on each setup row, and
    ''' bkbutt5 sits beside ssound; all of them start hidden.
    ''' </summary>
    Friend WithEvents bkbutt3 As System.Windows.Forms.Panel
    Friend WithEvents bkbutt0 As System.Windows.Forms.Panel
    Friend WithEvents bkbutt1 As System.Windows.Forms.Panel
    Friend WithEvents lblu1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Eight entries from "5" to "40" °C in steps of 5; built disabled and hidden, like ts.
    ''' </summary>
    Friend WithEvents tac As System.Windows.Forms.ComboBox
    Friend WithEvents lblcnt1 As System.Windows.Forms.Label
    Friend WithEvents bkbutt2 As System.Windows.Forms.Panel
    Friend WithEvents lblu2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Nine Bar entries from "0.2" to "1.0", stored as strings with a dot. Val always reads the dot
    ''' as a decimal point, while CDbl and Double.Parse follow the current culture's separator.
    ''' </summary>
    Friend WithEvents tacp As System.Windows.Forms.ComboBox
    Friend WithEvents lblcnt2 As System.Windows.Forms.Label
    Friend WithEvents lblu3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Eleven Bar entries from "0.5" to "1.5" in steps of 0.1.
    ''' </summary>
    Friend WithEvents compresst As System.Windows.Forms.ComboBox
    Friend WithEvents lblcnt3 As System.Windows.Forms.Label
    Friend WithEvents bkbutt4 As System.Windows.Forms.Panel
    Friend WithEvents lblu4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Nine Bar entries from "0.4" to "1.2".
    ''' </summary>
    Friend WithEvents comdepresst As System.Windows.Forms.ComboBox
    Friend WithEvents lblcnt4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The five setup checkboxes start unchecked and head rows 30 pixels apart from y 22. Each
    ''' row's controls share its index: tcomm 0 with ts, acomm 1 with tac, acommp 2 with tacp,
    ''' presscomm 3 with compresst, deccomm 4 with comdepresst.
    ''' </summary>
    Friend WithEvents presscomm As System.Windows.Forms.CheckBox
    Friend WithEvents acommp As System.Windows.Forms.CheckBox
    Friend WithEvents acomm As System.Windows.Forms.CheckBox
    Friend WithEvents tcomm As System.Windows.Forms.CheckBox
    Friend WithEvents deccomm As System.Windows.Forms.CheckBox
    Friend WithEvents bkbutt5 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Starts as "Disconnected"; intmon2, a 220 by 45 label directly below it, starts empty.
    ''' </summary>
    Friend WithEvents INTMON As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other Windows Forms timers here, this one raises Tick on the UI thread. Its handler
    ''' can update controls without Invoke, but a slow or blocking serial read inside it freezes the
    ''' whole form until it returns.
    ''' </summary>
    Friend WithEvents readtime As System.Windows.Forms.Timer
    Friend WithEvents labelfw As System.Windows.Forms.Label
    Friend WithEvents labelhw As System.Windows.Forms.Label
    ''' <summary>
    ''' Interval 100 ms. A Windows Forms Timer starts with Enabled False, so it ticks only after
    ''' Start or Enabled = True. Timer2 is set to 1500 ms, Timer3 and CensVel to 1000 ms, and
    ''' readtime to 500 ms, which is two ticks a second.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents emap As System.Windows.Forms.Label
    Friend WithEvents etgas As System.Windows.Forms.Label
    Friend WithEvents etrid As System.Windows.Forms.Label
    Friend WithEvents epgas As System.Windows.Forms.Label
    ''' <summary>
    ''' Interval 100 ms, the same as Timer1; it is also created inside Me.components.
    ''' </summary>
    Friend WithEvents dcktimer As System.Windows.Forms.Timer
    Friend WithEvents logo As System.Windows.Forms.PictureBox
    Friend WithEvents Panelmain As System.Windows.Forms.Panel
    Friend WithEvents Labeltit As System.Windows.Forms.Label
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The series checkboxes at y 655 are 88 pixels apart and all start checked. Their
    ''' left-to-right order is CheckBox1 MAP, 2 Gas P, 4 O2 -1, 3 O2 -2, 5 T gas, 6 T water, 7 Gas
    ''' ms, 8 Petrol ms, so 3 and 4 are out of numeric order.
    ''' </summary>
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The "Show" boxes under the dials all start checked: CheckBox9 under MAP, 10 under gas
    ''' pressure, 16 under water temperature and 15 under gas temperature.
    ''' </summary>
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents AboutFrame As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents intmon2 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a System.Windows.Forms.Timer like readtime, so the same UI-thread rules apply to its
    ''' Tick handler.
    ''' </summary>
    Friend WithEvents CensVel As System.Windows.Forms.Timer
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' rxled and txled are 16 by 16 with StretchImage, so any image given to them is scaled to that
    ''' size; InitializeComponent assigns none.
    ''' </summary>
    Friend WithEvents rxled As System.Windows.Forms.PictureBox
    Friend WithEvents txled As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FLabelPet As System.Windows.Forms.Label
    Friend WithEvents FLabelGas As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows "-" to the right of the "Gas ms" caption Label24; Labeltpet does the same after
    ''' Label11 "Petrol ms".
    ''' </summary>
    Friend WithEvents Labeltgas As System.Windows.Forms.Label
    Friend WithEvents Labeltpet As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents g4s As System.Windows.Forms.PictureBox
    Friend WithEvents p4s As System.Windows.Forms.PictureBox
    Friend WithEvents g3s As System.Windows.Forms.PictureBox
    Friend WithEvents p3s As System.Windows.Forms.PictureBox
    Friend WithEvents g2s As System.Windows.Forms.PictureBox
    Friend WithEvents p2s As System.Windows.Forms.PictureBox
    Friend WithEvents g1s As System.Windows.Forms.PictureBox
    Friend WithEvents p1s As System.Windows.Forms.PictureBox
    Friend WithEvents pg1s As System.Windows.Forms.PictureBox
    Friend WithEvents pp1s As System.Windows.Forms.PictureBox
    Friend WithEvents g5s As System.Windows.Forms.PictureBox
    Friend WithEvents g6s As System.Windows.Forms.PictureBox
    Friend WithEvents g7s As System.Windows.Forms.PictureBox
    Friend WithEvents g8s As System.Windows.Forms.PictureBox
    Friend WithEvents EMULAB As System.Windows.Forms.Label
    Friend WithEvents emups As System.Windows.Forms.PictureBox
    Friend WithEvents EVGS As System.Windows.Forms.PictureBox
    Friend WithEvents p8s As System.Windows.Forms.PictureBox
    Friend WithEvents p7s As System.Windows.Forms.PictureBox
    Friend WithEvents p6s As System.Windows.Forms.PictureBox
    Friend WithEvents p5s As System.Windows.Forms.PictureBox
    Friend WithEvents EVGSC As System.Windows.Forms.Label
    Friend WithEvents c4 As System.Windows.Forms.Label
    Friend WithEvents c3 As System.Windows.Forms.Label
    Friend WithEvents c2 As System.Windows.Forms.Label
    Friend WithEvents c1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents p1sc As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' ChartFX chart for the live traces; Chart3 further down is a second, separate chart.
    ''' </summary>
    Friend WithEvents Chart1 As SoftwareFX.ChartFX.Chart
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' "Injection chart" sits above Chart1 and "Trend chart" (CheckBox11) above Chart3; both start
    ''' checked.
    ''' </summary>
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Label8 and Label7 use 9-point Courier New, a fixed-width font, so characters line up the
    ''' same way each time the 300-pixel text changes.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Six LinkLabels in the "Diagrams" box, 27 pixels apart from y 22, with no text set in
    ''' InitializeComponent.
    ''' </summary>
    Friend WithEvents scl2 As System.Windows.Forms.LinkLabel
    Friend WithEvents scl1 As System.Windows.Forms.LinkLabel
    Friend WithEvents scl3 As System.Windows.Forms.LinkLabel
    Friend WithEvents scl4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents micrologobox As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    ''' <summary>
    ''' PrintDocument raises PrintPage once per page and keeps going while HasMorePages is set to
    ''' True. PrintDialog1 only picks the printer settings; the page drawing comes from
    ''' PrintDocument1.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' It picks printer settings only for the document in its Document property or the settings it
    ''' is given, and InitializeComponent assigns neither.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Starts as "0" beside the "rpm" caption Label14; Label13 holds "0" beside the "ms" caption
    ''' Label5 on the same row.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The TrackBar reports an integer Value between its Minimum and Maximum.
    ''' </summary>
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' Button1 "Gas" and Button5 "Petrol" sit side by side under the trim row, each with a
    ''' Gainsboro background.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Centered "-" on a DarkOliveGreen background, left of TrackBar1 in the "Trim" row; Label20 is
    ''' on its right. TrackBar1 runs from -128 to 128 with a tick every 32, giving nine marks with 0
    ''' in the middle, and it starts disabled.
    ''' </summary>
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents scl6 As System.Windows.Forms.LinkLabel
    Friend WithEvents scl5 As System.Windows.Forms.LinkLabel
    Friend WithEvents ll4 As System.Windows.Forms.LinkLabel
    Friend WithEvents ll3 As System.Windows.Forms.LinkLabel
    Friend WithEvents ll2 As System.Windows.Forms.LinkLabel
    Friend WithEvents ll1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Button6 "Save defaults" and Button7 "Restore defaults" share the bottom row of SetupFrame at
    ''' y 280.
    ''' </summary>
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A 250 by 330 box at x 250 holding the five setup rows, the buzzer and lambda controls, and
    ''' the defaults buttons.
    ''' </summary>
    Friend WithEvents SetupFrame As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' NValues is 45 here, the same number as BufferSize, while Chart1 above has 400; each chart
    ''' stores that many points per series.
    ''' </summary>
    Friend WithEvents Chart3 As SoftwareFX.ChartFX.Chart
    ''' <summary>
    ''' Caption "Buzzer" for ssound, a checkbox drawn as a button whose text starts as "Disactive".
    ''' </summary>
    Friend WithEvents Label21 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PortID = New System.Windows.Forms.ComboBox()
        Me.connect = New System.Windows.Forms.CheckBox()
        Me.INTMON = New System.Windows.Forms.Label()
        Me.intmon2 = New System.Windows.Forms.Label()
        Me.rxled = New System.Windows.Forms.PictureBox()
        Me.txled = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.serno = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.instll = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.instdt = New System.Windows.Forms.Label()
        Me.labelhw = New System.Windows.Forms.Label()
        Me.HWV = New System.Windows.Forms.Label()
        Me.labelfw = New System.Windows.Forms.Label()
        Me.FWV = New System.Windows.Forms.Label()
        Me.ReadButton = New System.Windows.Forms.Button()
        Me.WriteButton = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SetupFrame = New System.Windows.Forms.GroupBox()
        Me.tcomm = New System.Windows.Forms.CheckBox()
        Me.bkbutt0 = New System.Windows.Forms.Panel()
        Me.lblcnt0 = New System.Windows.Forms.Label()
        Me.ts = New System.Windows.Forms.ComboBox()
        Me.lblu0 = New System.Windows.Forms.Label()
        Me.acomm = New System.Windows.Forms.CheckBox()
        Me.bkbutt1 = New System.Windows.Forms.Panel()
        Me.lblcnt1 = New System.Windows.Forms.Label()
        Me.tac = New System.Windows.Forms.ComboBox()
        Me.lblu1 = New System.Windows.Forms.Label()
        Me.acommp = New System.Windows.Forms.CheckBox()
        Me.bkbutt2 = New System.Windows.Forms.Panel()
        Me.lblcnt2 = New System.Windows.Forms.Label()
        Me.tacp = New System.Windows.Forms.ComboBox()
        Me.lblu2 = New System.Windows.Forms.Label()
        Me.presscomm = New System.Windows.Forms.CheckBox()
        Me.bkbutt3 = New System.Windows.Forms.Panel()
        Me.lblcnt3 = New System.Windows.Forms.Label()
        Me.compresst = New System.Windows.Forms.ComboBox()
        Me.lblu3 = New System.Windows.Forms.Label()
        Me.deccomm = New System.Windows.Forms.CheckBox()
        Me.bkbutt4 = New System.Windows.Forms.Panel()
        Me.lblcnt4 = New System.Windows.Forms.Label()
        Me.comdepresst = New System.Windows.Forms.ComboBox()
        Me.lblu4 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ssound = New System.Windows.Forms.CheckBox()
        Me.bkbutt5 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LSC = New System.Windows.Forms.ComboBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.scl1 = New System.Windows.Forms.LinkLabel()
        Me.scl2 = New System.Windows.Forms.LinkLabel()
        Me.scl3 = New System.Windows.Forms.LinkLabel()
        Me.scl4 = New System.Windows.Forms.LinkLabel()
        Me.scl5 = New System.Windows.Forms.LinkLabel()
        Me.scl6 = New System.Windows.Forms.LinkLabel()
        Me.MonitFrame = New System.Windows.Forms.GroupBox()
        Me.contagiri = New KineticaRT.Controls.Dial()
        Me.e_rpm = New System.Windows.Forms.Label()
        Me.manometro_map = New KineticaRT.Controls.Dial()
        Me.emap = New System.Windows.Forms.Label()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.manometro_gas = New KineticaRT.Controls.Dial()
        Me.epgas = New System.Windows.Forms.Label()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Termometro_acqua = New KineticaRT.Controls.Dial()
        Me.etrid = New System.Windows.Forms.Label()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.termometro_gas = New KineticaRT.Controls.Dial()
        Me.etgas = New System.Windows.Forms.Label()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Labeltpet = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Labeltgas = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Chart1 = New SoftwareFX.ChartFX.Chart()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Chart3 = New SoftwareFX.ChartFX.Chart()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.readtime = New System.Windows.Forms.Timer(Me.components)
        Me.CensVel = New System.Windows.Forms.Timer(Me.components)
        Me.dcktimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SetupFrame.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.MonitFrame.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PortID)
        Me.GroupBox1.Controls.Add(Me.connect)
        Me.GroupBox1.Controls.Add(Me.INTMON)
        Me.GroupBox1.Controls.Add(Me.intmon2)
        Me.GroupBox1.Controls.Add(Me.rxled)
        Me.GroupBox1.Controls.Add(Me.txled)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox13)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.ComboBox4)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 200)
        Me.GroupBox1.Text = "Connection"
        Me.GroupBox1.Tag = "Connection"
        '
        'PortID
        '
        Me.PortID.Location = New System.Drawing.Point(10, 22)
        Me.PortID.Name = "PortID"
        Me.PortID.Size = New System.Drawing.Size(130, 21)
        Me.PortID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'connect
        '
        Me.connect.Location = New System.Drawing.Point(150, 20)
        Me.connect.Name = "connect"
        Me.connect.Size = New System.Drawing.Size(80, 25)
        Me.connect.Text = "Connect"
        Me.connect.Tag = "Connect"
        Me.connect.Appearance = System.Windows.Forms.Appearance.Button
        Me.connect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'INTMON
        '
        Me.INTMON.Location = New System.Drawing.Point(10, 52)
        Me.INTMON.Name = "INTMON"
        Me.INTMON.Size = New System.Drawing.Size(220, 18)
        Me.INTMON.Text = "Disconnected"
        Me.INTMON.Tag = "Disconnected"
        '
        'intmon2
        '
        Me.intmon2.Location = New System.Drawing.Point(10, 72)
        Me.intmon2.Name = "intmon2"
        Me.intmon2.Size = New System.Drawing.Size(220, 45)
        '
        'rxled
        '
        Me.rxled.Location = New System.Drawing.Point(10, 120)
        Me.rxled.Name = "rxled"
        Me.rxled.Size = New System.Drawing.Size(16, 16)
        Me.rxled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'txled
        '
        Me.txled.Location = New System.Drawing.Point(30, 120)
        Me.txled.Name = "txled"
        Me.txled.Size = New System.Drawing.Size(16, 16)
        Me.txled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 148)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 18)
        Me.Label9.Text = "Language"
        Me.Label9.Tag = "Language"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(90, 145)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(105, 21)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'PictureBox13
        '
        Me.PictureBox13.Location = New System.Drawing.Point(200, 145)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(30, 21)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 175)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 18)
        Me.Label16.Text = "Sensor"
        Me.Label16.Tag = "PressureSensor"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(90, 172)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(140, 21)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.serno)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.instll)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.instdt)
        Me.GroupBox8.Controls.Add(Me.labelhw)
        Me.GroupBox8.Controls.Add(Me.HWV)
        Me.GroupBox8.Controls.Add(Me.labelfw)
        Me.GroupBox8.Controls.Add(Me.FWV)
        Me.GroupBox8.Controls.Add(Me.ReadButton)
        Me.GroupBox8.Controls.Add(Me.WriteButton)
        Me.GroupBox8.Controls.Add(Me.Button4)
        Me.GroupBox8.Controls.Add(Me.Button2)
        Me.GroupBox8.Location = New System.Drawing.Point(5, 210)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(240, 250)
        Me.GroupBox8.Text = "ECU"
        Me.GroupBox8.Tag = "ECU"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 18)
        Me.Label15.Text = "Serial number"
        Me.Label15.Tag = "SerialNumber"
        '
        'serno
        '
        Me.serno.Location = New System.Drawing.Point(115, 22)
        Me.serno.Name = "serno"
        Me.serno.Size = New System.Drawing.Size(115, 18)
        Me.serno.Text = "-"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 44)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 18)
        Me.Label17.Text = "Installer"
        Me.Label17.Tag = "Installer"
        '
        'instll
        '
        Me.instll.Location = New System.Drawing.Point(115, 44)
        Me.instll.Name = "instll"
        Me.instll.Size = New System.Drawing.Size(115, 18)
        Me.instll.Text = "-"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(10, 66)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 18)
        Me.Label18.Text = "Install date"
        Me.Label18.Tag = "InstallDate"
        '
        'instdt
        '
        Me.instdt.Location = New System.Drawing.Point(115, 66)
        Me.instdt.Name = "instdt"
        Me.instdt.Size = New System.Drawing.Size(115, 18)
        Me.instdt.Text = "-"
        '
        'labelhw
        '
        Me.labelhw.Location = New System.Drawing.Point(10, 88)
        Me.labelhw.Name = "labelhw"
        Me.labelhw.Size = New System.Drawing.Size(100, 18)
        Me.labelhw.Text = "Hardware"
        Me.labelhw.Tag = "Hardware"
        '
        'HWV
        '
        Me.HWV.Location = New System.Drawing.Point(115, 88)
        Me.HWV.Name = "HWV"
        Me.HWV.Size = New System.Drawing.Size(115, 18)
        Me.HWV.Text = "-"
        '
        'labelfw
        '
        Me.labelfw.Location = New System.Drawing.Point(10, 110)
        Me.labelfw.Name = "labelfw"
        Me.labelfw.Size = New System.Drawing.Size(100, 18)
        Me.labelfw.Text = "Firmware"
        Me.labelfw.Tag = "Firmware"
        '
        'FWV
        '
        Me.FWV.Location = New System.Drawing.Point(115, 110)
        Me.FWV.Name = "FWV"
        Me.FWV.Size = New System.Drawing.Size(115, 18)
        Me.FWV.Text = "-"
        '
        'ReadButton
        '
        Me.ReadButton.Location = New System.Drawing.Point(10, 140)
        Me.ReadButton.Name = "ReadButton"
        Me.ReadButton.Size = New System.Drawing.Size(105, 30)
        Me.ReadButton.Text = "Read"
        Me.ReadButton.Tag = "Read"
        Me.ReadButton.Enabled = False
        '
        'WriteButton
        '
        Me.WriteButton.Location = New System.Drawing.Point(125, 140)
        Me.WriteButton.Name = "WriteButton"
        Me.WriteButton.Size = New System.Drawing.Size(105, 30)
        Me.WriteButton.Text = "Write"
        Me.WriteButton.Tag = "Write"
        Me.WriteButton.Enabled = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(10, 178)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(105, 30)
        Me.Button4.Text = "ECU identity"
        Me.Button4.Tag = "Identity"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(125, 178)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(105, 30)
        Me.Button2.Text = "Report"
        Me.Button2.Tag = "Report"
        '
        'SetupFrame
        '
        Me.SetupFrame.Controls.Add(Me.tcomm)
        Me.SetupFrame.Controls.Add(Me.bkbutt0)
        Me.SetupFrame.Controls.Add(Me.lblcnt0)
        Me.SetupFrame.Controls.Add(Me.ts)
        Me.SetupFrame.Controls.Add(Me.lblu0)
        Me.SetupFrame.Controls.Add(Me.acomm)
        Me.SetupFrame.Controls.Add(Me.bkbutt1)
        Me.SetupFrame.Controls.Add(Me.lblcnt1)
        Me.SetupFrame.Controls.Add(Me.tac)
        Me.SetupFrame.Controls.Add(Me.lblu1)
        Me.SetupFrame.Controls.Add(Me.acommp)
        Me.SetupFrame.Controls.Add(Me.bkbutt2)
        Me.SetupFrame.Controls.Add(Me.lblcnt2)
        Me.SetupFrame.Controls.Add(Me.tacp)
        Me.SetupFrame.Controls.Add(Me.lblu2)
        Me.SetupFrame.Controls.Add(Me.presscomm)
        Me.SetupFrame.Controls.Add(Me.bkbutt3)
        Me.SetupFrame.Controls.Add(Me.lblcnt3)
        Me.SetupFrame.Controls.Add(Me.compresst)
        Me.SetupFrame.Controls.Add(Me.lblu3)
        Me.SetupFrame.Controls.Add(Me.deccomm)
        Me.SetupFrame.Controls.Add(Me.bkbutt4)
        Me.SetupFrame.Controls.Add(Me.lblcnt4)
        Me.SetupFrame.Controls.Add(Me.comdepresst)
        Me.SetupFrame.Controls.Add(Me.lblu4)
        Me.SetupFrame.Controls.Add(Me.Label21)
        Me.SetupFrame.Controls.Add(Me.ssound)
        Me.SetupFrame.Controls.Add(Me.bkbutt5)
        Me.SetupFrame.Controls.Add(Me.Label23)
        Me.SetupFrame.Controls.Add(Me.LSC)
        Me.SetupFrame.Controls.Add(Me.Button6)
        Me.SetupFrame.Controls.Add(Me.Button7)
        Me.SetupFrame.Location = New System.Drawing.Point(250, 5)
        Me.SetupFrame.Name = "SetupFrame"
        Me.SetupFrame.Size = New System.Drawing.Size(250, 330)
        Me.SetupFrame.Text = "Setup"
        Me.SetupFrame.Tag = "Setup"
        '
        'tcomm
        '
        Me.tcomm.Location = New System.Drawing.Point(10, 22)
        Me.tcomm.Name = "tcomm"
        Me.tcomm.Size = New System.Drawing.Size(126, 22)
        Me.tcomm.Text = "Temp. switch"
        Me.tcomm.Tag = "TempSwitch"
        '
        'bkbutt0
        '
        Me.bkbutt0.Location = New System.Drawing.Point(138, 26)
        Me.bkbutt0.Name = "bkbutt0"
        Me.bkbutt0.Size = New System.Drawing.Size(8, 14)
        Me.bkbutt0.BackColor = System.Drawing.Color.GreenYellow
        Me.bkbutt0.Visible = False
        '
        'lblcnt0
        '
        Me.lblcnt0.Location = New System.Drawing.Point(149, 25)
        Me.lblcnt0.Name = "lblcnt0"
        Me.lblcnt0.Size = New System.Drawing.Size(30, 18)
        Me.lblcnt0.Text = "Set"
        Me.lblcnt0.Tag = "Set"
        Me.lblcnt0.Visible = False
        '
        'ts
        '
        Me.ts.Location = New System.Drawing.Point(180, 22)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(45, 21)
        Me.ts.Enabled = False
        Me.ts.Visible = False
        Me.ts.Items.AddRange(New Object() {"20", "25", "30", "35", "40", "45", "50", "55", "60", "65", "70"})
        '
        'lblu0
        '
        Me.lblu0.Location = New System.Drawing.Point(227, 25)
        Me.lblu0.Name = "lblu0"
        Me.lblu0.Size = New System.Drawing.Size(22, 18)
        Me.lblu0.Text = "°C"
        Me.lblu0.Visible = False
        '
        'acomm
        '
        Me.acomm.Location = New System.Drawing.Point(10, 52)
        Me.acomm.Name = "acomm"
        Me.acomm.Size = New System.Drawing.Size(126, 22)
        Me.acomm.Text = "Cold start"
        Me.acomm.Tag = "ColdStart"
        '
        'bkbutt1
        '
        Me.bkbutt1.Location = New System.Drawing.Point(138, 56)
        Me.bkbutt1.Name = "bkbutt1"
        Me.bkbutt1.Size = New System.Drawing.Size(8, 14)
        Me.bkbutt1.BackColor = System.Drawing.Color.GreenYellow
        Me.bkbutt1.Visible = False
        '
        'lblcnt1
        '
        Me.lblcnt1.Location = New System.Drawing.Point(149, 55)
        Me.lblcnt1.Name = "lblcnt1"
        Me.lblcnt1.Size = New System.Drawing.Size(30, 18)
        Me.lblcnt1.Text = "Set"
        Me.lblcnt1.Tag = "Set"
        Me.lblcnt1.Visible = False
        '
        'tac
        '
        Me.tac.Location = New System.Drawing.Point(180, 52)
        Me.tac.Name = "tac"
        Me.tac.Size = New System.Drawing.Size(45, 21)
        Me.tac.Enabled = False
        Me.tac.Visible = False
        Me.tac.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40"})
        '
        'lblu1
        '
        Me.lblu1.Location = New System.Drawing.Point(227, 55)
        Me.lblu1.Name = "lblu1"
        Me.lblu1.Size = New System.Drawing.Size(22, 18)
        Me.lblu1.Text = "°C"
        Me.lblu1.Visible = False
        '
        'acommp
        '
        Me.acommp.Location = New System.Drawing.Point(10, 82)
        Me.acommp.Name = "acommp"
        Me.acommp.Size = New System.Drawing.Size(126, 22)
        Me.acommp.Text = "Pressure start"
        Me.acommp.Tag = "PressureStart"
        '
        'bkbutt2
        '
        Me.bkbutt2.Location = New System.Drawing.Point(138, 86)
        Me.bkbutt2.Name = "bkbutt2"
        Me.bkbutt2.Size = New System.Drawing.Size(8, 14)
        Me.bkbutt2.BackColor = System.Drawing.Color.GreenYellow
        Me.bkbutt2.Visible = False
        '
        'lblcnt2
        '
        Me.lblcnt2.Location = New System.Drawing.Point(149, 85)
        Me.lblcnt2.Name = "lblcnt2"
        Me.lblcnt2.Size = New System.Drawing.Size(30, 18)
        Me.lblcnt2.Text = "Set"
        Me.lblcnt2.Tag = "Set"
        Me.lblcnt2.Visible = False
        '
        'tacp
        '
        Me.tacp.Location = New System.Drawing.Point(180, 82)
        Me.tacp.Name = "tacp"
        Me.tacp.Size = New System.Drawing.Size(45, 21)
        Me.tacp.Enabled = False
        Me.tacp.Visible = False
        Me.tacp.Items.AddRange(New Object() {"0.2", "0.3", "0.4", "0.5", "0.6", "0.7", "0.8", "0.9", "1.0"})
        '
        'lblu2
        '
        Me.lblu2.Location = New System.Drawing.Point(227, 85)
        Me.lblu2.Name = "lblu2"
        Me.lblu2.Size = New System.Drawing.Size(22, 18)
        Me.lblu2.Text = "Bar"
        Me.lblu2.Visible = False
        '
        'presscomm
        '
        Me.presscomm.Location = New System.Drawing.Point(10, 112)
        Me.presscomm.Name = "presscomm"
        Me.presscomm.Size = New System.Drawing.Size(126, 22)
        Me.presscomm.Text = "Pressure switch"
        Me.presscomm.Tag = "PressureSwitch"
        '
        'bkbutt3
        '
        Me.bkbutt3.Location = New System.Drawing.Point(138, 116)
        Me.bkbutt3.Name = "bkbutt3"
        Me.bkbutt3.Size = New System.Drawing.Size(8, 14)
        Me.bkbutt3.BackColor = System.Drawing.Color.GreenYellow
        Me.bkbutt3.Visible = False
        '
        'lblcnt3
        '
        Me.lblcnt3.Location = New System.Drawing.Point(149, 115)
        Me.lblcnt3.Name = "lblcnt3"
        Me.lblcnt3.Size = New System.Drawing.Size(30, 18)
        Me.lblcnt3.Text = "Set"
        Me.lblcnt3.Tag = "Set"
        Me.lblcnt3.Visible = False
        '
        'compresst
        '
        Me.compresst.Location = New System.Drawing.Point(180, 112)
        Me.compresst.Name = "compresst"
        Me.compresst.Size = New System.Drawing.Size(45, 21)
        Me.compresst.Enabled = False
        Me.compresst.Visible = False
        Me.compresst.Items.AddRange(New Object() {"0.5", "0.6", "0.7", "0.8", "0.9", "1.0", "1.1", "1.2", "1.3", "1.4", "1.5"})
        '
        'lblu3
        '
        Me.lblu3.Location = New System.Drawing.Point(227, 115)
        Me.lblu3.Name = "lblu3"
        Me.lblu3.Size = New System.Drawing.Size(22, 18)
        Me.lblu3.Text = "Bar"
        Me.lblu3.Visible = False
        '
        'deccomm
        '
        Me.deccomm.Location = New System.Drawing.Point(10, 142)
        Me.deccomm.Name = "deccomm"
        Me.deccomm.Size = New System.Drawing.Size(126, 22)
        Me.deccomm.Text = "Low pressure switch"
        Me.deccomm.Tag = "LowPressureSwitch"
        '
        'bkbutt4
        '
        Me.bkbutt4.Location = New System.Drawing.Point(138, 146)
        Me.bkbutt4.Name = "bkbutt4"
        Me.bkbutt4.Size = New System.Drawing.Size(8, 14)
        Me.bkbutt4.BackColor = System.Drawing.Color.GreenYellow
        Me.bkbutt4.Visible = False
        '
        'lblcnt4
        '
        Me.lblcnt4.Location = New System.Drawing.Point(149, 145)
        Me.lblcnt4.Name = "lblcnt4"
        Me.lblcnt4.Size = New System.Drawing.Size(30, 18)
        Me.lblcnt4.Text = "Set"
        Me.lblcnt4.Tag = "Set"
        Me.lblcnt4.Visible = False
        '
        'comdepresst
        '
        Me.comdepresst.Location = New System.Drawing.Point(180, 142)
        Me.comdepresst.Name = "comdepresst"
        Me.comdepresst.Size = New System.Drawing.Size(45, 21)
        Me.comdepresst.Enabled = False
        Me.comdepresst.Visible = False
        Me.comdepresst.Items.AddRange(New Object() {"0.4", "0.5", "0.6", "0.7", "0.8", "0.9", "1.0", "1.1", "1.2"})
        '
        'lblu4
        '
        Me.lblu4.Location = New System.Drawing.Point(227, 145)
        Me.lblu4.Name = "lblu4"
        Me.lblu4.Size = New System.Drawing.Size(22, 18)
        Me.lblu4.Text = "Bar"
        Me.lblu4.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(10, 175)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(90, 18)
        Me.Label21.Text = "Buzzer"
        Me.Label21.Tag = "Buzzer"
        '
        'ssound
        '
        Me.ssound.Location = New System.Drawing.Point(100, 172)
        Me.ssound.Name = "ssound"
        Me.ssound.Size = New System.Drawing.Size(90, 24)
        Me.ssound.Text = "Disactive"
        Me.ssound.Tag = "Disactive"
        Me.ssound.Appearance = System.Windows.Forms.Appearance.Button
        '
        'bkbutt5
        '
        Me.bkbutt5.Location = New System.Drawing.Point(230, 176)
        Me.bkbutt5.Name = "bkbutt5"
        Me.bkbutt5.Size = New System.Drawing.Size(8, 14)
        Me.bkbutt5.BackColor = System.Drawing.Color.GreenYellow
        Me.bkbutt5.Visible = False
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(10, 205)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 18)
        Me.Label23.Text = "Lambda level"
        Me.Label23.Tag = "LambdaLevel"
        '
        'LSC
        '
        Me.LSC.Location = New System.Drawing.Point(130, 202)
        Me.LSC.Name = "LSC"
        Me.LSC.Size = New System.Drawing.Size(110, 21)
        Me.LSC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LSC.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(10, 280)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(110, 35)
        Me.Button6.Text = "Save defaults"
        Me.Button6.Tag = "SaveDefaults"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(130, 280)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(110, 35)
        Me.Button7.Text = "Restore defaults"
        Me.Button7.Tag = "RestoreDefaults"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.scl1)
        Me.GroupBox21.Controls.Add(Me.scl2)
        Me.GroupBox21.Controls.Add(Me.scl3)
        Me.GroupBox21.Controls.Add(Me.scl4)
        Me.GroupBox21.Controls.Add(Me.scl5)
        Me.GroupBox21.Controls.Add(Me.scl6)
        Me.GroupBox21.Location = New System.Drawing.Point(250, 340)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(250, 190)
        Me.GroupBox21.Text = "Diagrams"
        Me.GroupBox21.Tag = "Diagrams"
        '
        'scl1
        '
        Me.scl1.Location = New System.Drawing.Point(10, 22)
        Me.scl1.Name = "scl1"
        Me.scl1.Size = New System.Drawing.Size(230, 20)
        '
        'scl2
        '
        Me.scl2.Location = New System.Drawing.Point(10, 49)
        Me.scl2.Name = "scl2"
        Me.scl2.Size = New System.Drawing.Size(230, 20)
        '
        'scl3
        '
        Me.scl3.Location = New System.Drawing.Point(10, 76)
        Me.scl3.Name = "scl3"
        Me.scl3.Size = New System.Drawing.Size(230, 20)
        '
        'scl4
        '
        Me.scl4.Location = New System.Drawing.Point(10, 103)
        Me.scl4.Name = "scl4"
        Me.scl4.Size = New System.Drawing.Size(230, 20)
        '
        'scl5
        '
        Me.scl5.Location = New System.Drawing.Point(10, 130)
        Me.scl5.Name = "scl5"
        Me.scl5.Size = New System.Drawing.Size(230, 20)
        '
        'scl6
        '
        Me.scl6.Location = New System.Drawing.Point(10, 157)
        Me.scl6.Name = "scl6"
        Me.scl6.Size = New System.Drawing.Size(230, 20)
        '
        'MonitFrame
        '
        Me.MonitFrame.Controls.Add(Me.contagiri)
        Me.MonitFrame.Controls.Add(Me.e_rpm)
        Me.MonitFrame.Controls.Add(Me.manometro_map)
        Me.MonitFrame.Controls.Add(Me.emap)
        Me.MonitFrame.Controls.Add(Me.CheckBox9)
        Me.MonitFrame.Controls.Add(Me.manometro_gas)
        Me.MonitFrame.Controls.Add(Me.epgas)
        Me.MonitFrame.Controls.Add(Me.CheckBox10)
        Me.MonitFrame.Controls.Add(Me.Termometro_acqua)
        Me.MonitFrame.Controls.Add(Me.etrid)
        Me.MonitFrame.Controls.Add(Me.CheckBox16)
        Me.MonitFrame.Controls.Add(Me.termometro_gas)
        Me.MonitFrame.Controls.Add(Me.etgas)
        Me.MonitFrame.Controls.Add(Me.CheckBox15)
        Me.MonitFrame.Controls.Add(Me.Label11)
        Me.MonitFrame.Controls.Add(Me.Labeltpet)
        Me.MonitFrame.Controls.Add(Me.Label24)
        Me.MonitFrame.Controls.Add(Me.Labeltgas)
        Me.MonitFrame.Controls.Add(Me.Label12)
        Me.MonitFrame.Controls.Add(Me.Label19)
        Me.MonitFrame.Controls.Add(Me.TrackBar1)
        Me.MonitFrame.Controls.Add(Me.Label20)
        Me.MonitFrame.Controls.Add(Me.Label7)
        Me.MonitFrame.Controls.Add(Me.Label8)
        Me.MonitFrame.Controls.Add(Me.Button1)
        Me.MonitFrame.Controls.Add(Me.Button5)
        Me.MonitFrame.Controls.Add(Me.CheckBox12)
        Me.MonitFrame.Controls.Add(Me.Label14)
        Me.MonitFrame.Controls.Add(Me.Label10)
        Me.MonitFrame.Controls.Add(Me.Label5)
        Me.MonitFrame.Controls.Add(Me.Label13)
        Me.MonitFrame.Controls.Add(Me.Chart1)
        Me.MonitFrame.Controls.Add(Me.CheckBox11)
        Me.MonitFrame.Controls.Add(Me.RadioButton1)
        Me.MonitFrame.Controls.Add(Me.RadioButton2)
        Me.MonitFrame.Controls.Add(Me.Chart3)
        Me.MonitFrame.Controls.Add(Me.CheckBox1)
        Me.MonitFrame.Controls.Add(Me.CheckBox2)
        Me.MonitFrame.Controls.Add(Me.CheckBox4)
        Me.MonitFrame.Controls.Add(Me.CheckBox3)
        Me.MonitFrame.Controls.Add(Me.CheckBox5)
        Me.MonitFrame.Controls.Add(Me.CheckBox6)
        Me.MonitFrame.Controls.Add(Me.CheckBox7)
        Me.MonitFrame.Controls.Add(Me.CheckBox8)
        Me.MonitFrame.Location = New System.Drawing.Point(505, 5)
        Me.MonitFrame.Name = "MonitFrame"
        Me.MonitFrame.Size = New System.Drawing.Size(730, 690)
        Me.MonitFrame.Text = "Monitor"
        Me.MonitFrame.Tag = "Monitor"
        '
        'contagiri
        '
        Me.contagiri.Location = New System.Drawing.Point(10, 20)
        Me.contagiri.Name = "contagiri"
        Me.contagiri.Size = New System.Drawing.Size(130, 130)
        Me.contagiri.Text = "RPM x100"
        '
        'e_rpm
        '
        Me.e_rpm.Location = New System.Drawing.Point(10, 155)
        Me.e_rpm.Name = "e_rpm"
        Me.e_rpm.Size = New System.Drawing.Size(130, 18)
        Me.e_rpm.Text = "-"
        Me.e_rpm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'manometro_map
        '
        Me.manometro_map.Location = New System.Drawing.Point(155, 20)
        Me.manometro_map.Name = "manometro_map"
        Me.manometro_map.Size = New System.Drawing.Size(130, 130)
        Me.manometro_map.Text = "MAP Bar"
        '
        'emap
        '
        Me.emap.Location = New System.Drawing.Point(155, 155)
        Me.emap.Name = "emap"
        Me.emap.Size = New System.Drawing.Size(130, 18)
        Me.emap.Text = "-"
        Me.emap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(185, 175)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(80, 20)
        Me.CheckBox9.Text = "Show"
        Me.CheckBox9.Tag = "Show"
        Me.CheckBox9.Checked = True
        '
        'manometro_gas
        '
        Me.manometro_gas.Location = New System.Drawing.Point(300, 20)
        Me.manometro_gas.Name = "manometro_gas"
        Me.manometro_gas.Size = New System.Drawing.Size(130, 130)
        Me.manometro_gas.Text = "Gas Bar"
        '
        'epgas
        '
        Me.epgas.Location = New System.Drawing.Point(300, 155)
        Me.epgas.Name = "epgas"
        Me.epgas.Size = New System.Drawing.Size(130, 18)
        Me.epgas.Text = "-"
        Me.epgas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(330, 175)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(80, 20)
        Me.CheckBox10.Text = "Show"
        Me.CheckBox10.Tag = "Show"
        Me.CheckBox10.Checked = True
        '
        'Termometro_acqua
        '
        Me.Termometro_acqua.Location = New System.Drawing.Point(445, 20)
        Me.Termometro_acqua.Name = "Termometro_acqua"
        Me.Termometro_acqua.Size = New System.Drawing.Size(130, 130)
        Me.Termometro_acqua.Text = "Water °C"
        '
        'etrid
        '
        Me.etrid.Location = New System.Drawing.Point(445, 155)
        Me.etrid.Name = "etrid"
        Me.etrid.Size = New System.Drawing.Size(130, 18)
        Me.etrid.Text = "-"
        Me.etrid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(475, 175)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(80, 20)
        Me.CheckBox16.Text = "Show"
        Me.CheckBox16.Tag = "Show"
        Me.CheckBox16.Checked = True
        '
        'termometro_gas
        '
        Me.termometro_gas.Location = New System.Drawing.Point(590, 20)
        Me.termometro_gas.Name = "termometro_gas"
        Me.termometro_gas.Size = New System.Drawing.Size(130, 130)
        Me.termometro_gas.Text = "Gas °C"
        '
        'etgas
        '
        Me.etgas.Location = New System.Drawing.Point(590, 155)
        Me.etgas.Name = "etgas"
        Me.etgas.Size = New System.Drawing.Size(130, 18)
        Me.etgas.Text = "-"
        Me.etgas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(620, 175)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(80, 20)
        Me.CheckBox15.Text = "Show"
        Me.CheckBox15.Tag = "Show"
        Me.CheckBox15.Checked = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 205)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 18)
        Me.Label11.Text = "Petrol ms"
        Me.Label11.Tag = "PetrolTime"
        '
        'Labeltpet
        '
        Me.Labeltpet.Location = New System.Drawing.Point(90, 205)
        Me.Labeltpet.Name = "Labeltpet"
        Me.Labeltpet.Size = New System.Drawing.Size(50, 18)
        Me.Labeltpet.Text = "-"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(145, 205)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 18)
        Me.Label24.Text = "Gas ms"
        Me.Label24.Tag = "GasTime"
        '
        'Labeltgas
        '
        Me.Labeltgas.Location = New System.Drawing.Point(205, 205)
        Me.Labeltgas.Name = "Labeltgas"
        Me.Labeltgas.Size = New System.Drawing.Size(50, 18)
        Me.Labeltgas.Text = "-"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(260, 205)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 18)
        Me.Label12.Text = "Trim"
        Me.Label12.Tag = "Trim"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(320, 205)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 18)
        Me.Label19.Text = "-"
        Me.Label19.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(375, 200)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(200, 45)
        Me.TrackBar1.Maximum = 128
        Me.TrackBar1.Minimum = -128
        Me.TrackBar1.TickFrequency = 32
        Me.TrackBar1.Enabled = False
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(580, 205)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 18)
        Me.Label20.Text = "-"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 230)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(300, 18)
        Me.Label7.Text = "O2 -1"
        Me.Label7.Font = New System.Drawing.Font("Courier New", 9.0!)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 250)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(300, 18)
        Me.Label8.Text = "O2 -2"
        Me.Label8.Font = New System.Drawing.Font("Courier New", 9.0!)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(580, 235)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 35)
        Me.Button1.Text = "Gas"
        Me.Button1.Tag = "SwitchGas"
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(650, 235)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(65, 35)
        Me.Button5.Text = "Petrol"
        Me.Button5.Tag = "SwitchPetrol"
        Me.Button5.BackColor = System.Drawing.Color.Gainsboro
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(10, 275)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox12.Text = "Injection chart"
        Me.CheckBox12.Tag = "InjectionChart"
        Me.CheckBox12.Checked = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(330, 277)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 18)
        Me.Label14.Text = "rpm"
        Me.Label14.Tag = "rpm"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(370, 277)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 18)
        Me.Label10.Text = "0"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(440, 277)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 18)
        Me.Label5.Text = "ms"
        Me.Label5.Tag = "ms"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(480, 277)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 18)
        Me.Label13.Text = "0"
        '
        'Chart1
        '
        Me.Chart1.Location = New System.Drawing.Point(10, 298)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(710, 150)
        Me.Chart1.NValues = 400
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(10, 455)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox11.Text = "Trend chart"
        Me.CheckBox11.Tag = "TrendChart"
        Me.CheckBox11.Checked = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(330, 455)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(100, 20)
        Me.RadioButton1.Text = "Point"
        Me.RadioButton1.Tag = "Point"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(440, 455)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(100, 20)
        Me.RadioButton2.Text = "Scroll"
        Me.RadioButton2.Tag = "Scroll"
        Me.RadioButton2.Checked = True
        '
        'Chart3
        '
        Me.Chart3.Location = New System.Drawing.Point(10, 478)
        Me.Chart3.Name = "Chart3"
        Me.Chart3.Size = New System.Drawing.Size(710, 170)
        Me.Chart3.NValues = 45
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(10, 655)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(88, 22)
        Me.CheckBox1.Text = "MAP"
        Me.CheckBox1.Tag = "MAP"
        Me.CheckBox1.Checked = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(98, 655)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(88, 22)
        Me.CheckBox2.Text = "Gas P"
        Me.CheckBox2.Tag = "GasPressure"
        Me.CheckBox2.Checked = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(186, 655)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(88, 22)
        Me.CheckBox4.Text = "O2 -1"
        Me.CheckBox4.Tag = "Lambda1"
        Me.CheckBox4.Checked = True
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(274, 655)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(88, 22)
        Me.CheckBox3.Text = "O2 -2"
        Me.CheckBox3.Tag = "Lambda2"
        Me.CheckBox3.Checked = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(362, 655)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(88, 22)
        Me.CheckBox5.Text = "T gas"
        Me.CheckBox5.Tag = "GasTemperature"
        Me.CheckBox5.Checked = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(450, 655)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(88, 22)
        Me.CheckBox6.Text = "T water"
        Me.CheckBox6.Tag = "WaterTemperature"
        Me.CheckBox6.Checked = True
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(538, 655)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(88, 22)
        Me.CheckBox7.Text = "Gas ms"
        Me.CheckBox7.Tag = "GasTime"
        Me.CheckBox7.Checked = True
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(626, 655)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(88, 22)
        Me.CheckBox8.Text = "Petrol ms"
        Me.CheckBox8.Tag = "PetrolTime"
        Me.CheckBox8.Checked = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 100
        '
        'Timer2
        '
        Me.Timer2.Interval = 1500
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'readtime
        '
        Me.readtime.Interval = 500
        '
        'CensVel
        '
        Me.CensVel.Interval = 1000
        '
        'dcktimer
        '
        Me.dcktimer.Interval = 100
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(150, 16)
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        '
        'M3EXP
        '
        Me.ClientSize = New System.Drawing.Size(1240, 722)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.SetupFrame)
        Me.Controls.Add(Me.GroupBox21)
        Me.Controls.Add(Me.MonitFrame)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "M3EXP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ECU Service"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.SetupFrame.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.MonitFrame.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

#Region " Dichiarazioni delle variabili "
    ''' <summary>
    ''' Dim at class level declares a Private field, so these strings are only visible inside this
    ''' form. Like every String field they start as Nothing, not as an empty string.
    ''' </summary>
    Dim connectword As String
    Dim PTG As String
    Dim Gas As String
    Dim Petrol As String
    ''' <summary>
    ''' Unlike the fields above, this one is Public, so other classes can read and change it.
    ''' </summary>
    Public SernoX As String
    ''' <summary>
    ''' Whether this connection's log has been started; Monitors clears it for each new link.
    ''' </summary>
    Private connectionLogged As Boolean
#End Region

#Region " PLUG IN PARAMETERS VARIABLES and Declarations"


#Region " variabili porta seriale"

    ''' <summary>
    ''' As a Const this value is fixed at compile time, and any change to it takes a rebuild.
    ''' </summary>
    Private Const BufferSize As Integer = 45
    ''' <summary>
    ''' Long is 64 bits in Visual Basic, and as a field it starts at 0.
    ''' </summary>
    Private nOffset As Long

#End Region

#End Region

End Class
