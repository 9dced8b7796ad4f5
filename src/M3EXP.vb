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
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents frame_monitor As System.Windows.Forms.GroupBox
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
    Friend WithEvents HWV As System.Windows.Forms.Label
    Friend WithEvents instdt As System.Windows.Forms.Label
    Friend WithEvents instll As System.Windows.Forms.Label
    Friend WithEvents serno As System.Windows.Forms.Label
    ''' <summary>
    ''' This box and the one below are CheckBoxes, so their state is a plain on/off Checked value.
    ''' </summary>
    Friend WithEvents ssound As System.Windows.Forms.CheckBox
    Friend WithEvents connect As System.Windows.Forms.CheckBox
    Friend WithEvents FWV As System.Windows.Forms.Label
    Friend WithEvents WriteButton As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ReadButton As System.Windows.Forms.Button
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents LSC As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The serial port is picked from this list rather than typed in.
    ''' </summary>
    Friend WithEvents PortID As System.Windows.Forms.ComboBox
    Friend WithEvents lblu0 As System.Windows.Forms.Label
    Friend WithEvents lblcnt0 As System.Windows.Forms.Label
    Friend WithEvents ts As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Despite its name, this field is a ToolStripProgressBar, so it has Value, Minimum and
    ''' Maximum, not the label members of its neighbours.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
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
    Friend WithEvents e_rpm As System.Windows.Forms.Label
    Friend WithEvents contagiri As KineticaRT.Controls.Dial
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents bkbutt3 As System.Windows.Forms.Panel
    Friend WithEvents bkbutt0 As System.Windows.Forms.Panel
    Friend WithEvents bkbutt1 As System.Windows.Forms.Panel
    Friend WithEvents lblu1 As System.Windows.Forms.Label
    Friend WithEvents tac As System.Windows.Forms.ComboBox
    Friend WithEvents lblcnt1 As System.Windows.Forms.Label
    Friend WithEvents bkbutt2 As System.Windows.Forms.Panel
    Friend WithEvents lblu2 As System.Windows.Forms.Label
    Friend WithEvents tacp As System.Windows.Forms.ComboBox
    Friend WithEvents lblcnt2 As System.Windows.Forms.Label
    Friend WithEvents lblu3 As System.Windows.Forms.Label
    Friend WithEvents compresst As System.Windows.Forms.ComboBox
    Friend WithEvents lblcnt3 As System.Windows.Forms.Label
    Friend WithEvents bkbutt4 As System.Windows.Forms.Panel
    Friend WithEvents lblu4 As System.Windows.Forms.Label
    Friend WithEvents comdepresst As System.Windows.Forms.ComboBox
    Friend WithEvents lblcnt4 As System.Windows.Forms.Label
    Friend WithEvents presscomm As System.Windows.Forms.CheckBox
    Friend WithEvents acommp As System.Windows.Forms.CheckBox
    Friend WithEvents acomm As System.Windows.Forms.CheckBox
    Friend WithEvents tcomm As System.Windows.Forms.CheckBox
    Friend WithEvents deccomm As System.Windows.Forms.CheckBox
    Friend WithEvents bkbutt5 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents emap As System.Windows.Forms.Label
    Friend WithEvents etgas As System.Windows.Forms.Label
    Friend WithEvents etrid As System.Windows.Forms.Label
    Friend WithEvents epgas As System.Windows.Forms.Label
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
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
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
    Friend WithEvents rxled As System.Windows.Forms.PictureBox
    Friend WithEvents txled As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FLabelPet As System.Windows.Forms.Label
    Friend WithEvents FLabelGas As System.Windows.Forms.Label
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
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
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
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The TrackBar reports an integer Value between its Minimum and Maximum.
    ''' </summary>
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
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
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents SetupFrame As System.Windows.Forms.GroupBox
    Friend WithEvents Chart3 As SoftwareFX.ChartFX.Chart
    Friend WithEvents Label21 As System.Windows.Forms.Label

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
