<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dtREP
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents stft As System.Windows.Forms.TextBox
	Public WithEvents newuptime As System.Windows.Forms.Timer
	Public WithEvents uppass As System.Windows.Forms.CheckBox
	Public WithEvents pib As System.Windows.Forms.CheckBox
	Public WithEvents _ib_3 As System.Windows.Forms.CheckBox
	Public WithEvents _ib_2 As System.Windows.Forms.CheckBox
	Public WithEvents _ib_1 As System.Windows.Forms.CheckBox
	Public WithEvents _ib_0 As System.Windows.Forms.CheckBox
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents PIC1VREF As System.Windows.Forms.TextBox
	Public WithEvents PIC1V As System.Windows.Forms.TextBox
	Public WithEvents PIC2VREF As System.Windows.Forms.TextBox
	Public WithEvents PIC2V As System.Windows.Forms.TextBox
	Public WithEvents NBOB As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents comrep As System.Windows.Forms.TextBox
	Public WithEvents repen As System.Windows.Forms.CheckBox
	Public WithEvents drtxt As System.Windows.Forms.TextBox
	Public WithEvents dren As System.Windows.Forms.CheckBox
	Public WithEvents rep As System.Windows.Forms.GroupBox
	Public WithEvents Command5 As System.Windows.Forms.Button
	Public WithEvents eoff As System.Windows.Forms.CheckBox
	Public WithEvents rxin As System.Windows.Forms.CheckBox
	Public WithEvents ptgF As System.Windows.Forms.CheckBox
	Public WithEvents pets As System.Windows.Forms.CheckBox
	Public WithEvents gpls As System.Windows.Forms.CheckBox
	Public WithEvents PTGwF As System.Windows.Forms.CheckBox
	Public WithEvents GTPF As System.Windows.Forms.CheckBox
	Public WithEvents pbunit As System.Windows.Forms.TextBox
	Public WithEvents DTD As System.Windows.Forms.TextBox
	Public WithEvents gledr As System.Windows.Forms.CheckBox
	Public WithEvents petledr As System.Windows.Forms.CheckBox
	Public WithEvents ln1r As System.Windows.Forms.CheckBox
	Public WithEvents ln4r As System.Windows.Forms.CheckBox
	Public WithEvents ln3r As System.Windows.Forms.CheckBox
	Public WithEvents ln2r As System.Windows.Forms.CheckBox
	Public WithEvents X As System.Windows.Forms.TextBox
	Public WithEvents nct As System.Windows.Forms.CheckBox
	Public WithEvents dmem As System.Windows.Forms.GroupBox
	Public WithEvents Datrep As System.Windows.Forms.GroupBox
	Public WithEvents Check1 As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents ib As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dtREP))
Me.Datrep = New System.Windows.Forms.GroupBox
Me.co = New AxMSCommLib.AxMSComm
Me.GroupBox1 = New System.Windows.Forms.GroupBox
Me.Button1 = New System.Windows.Forms.Button
Me.idtframe = New System.Windows.Forms.GroupBox
Me.TextBox3 = New System.Windows.Forms.TextBox
Me.iddt = New System.Windows.Forms.CheckBox
Me.GroupBox3 = New System.Windows.Forms.GroupBox
Me.TextBox2 = New System.Windows.Forms.TextBox
Me.dtframe = New System.Windows.Forms.GroupBox
Me.TextBox1 = New System.Windows.Forms.TextBox
Me.idck = New System.Windows.Forms.CheckBox
Me.stft = New System.Windows.Forms.TextBox
Me.Frame3 = New System.Windows.Forms.GroupBox
Me.uppass = New System.Windows.Forms.CheckBox
Me.pib = New System.Windows.Forms.CheckBox
Me._ib_3 = New System.Windows.Forms.CheckBox
Me._ib_2 = New System.Windows.Forms.CheckBox
Me._ib_1 = New System.Windows.Forms.CheckBox
Me._ib_0 = New System.Windows.Forms.CheckBox
Me.PIC1VREF = New System.Windows.Forms.TextBox
Me.PIC1V = New System.Windows.Forms.TextBox
Me.PIC2VREF = New System.Windows.Forms.TextBox
Me.PIC2V = New System.Windows.Forms.TextBox
Me.NBOB = New System.Windows.Forms.TextBox
Me.rep = New System.Windows.Forms.GroupBox
Me.Command1 = New System.Windows.Forms.Button
Me.comrep = New System.Windows.Forms.TextBox
Me.repen = New System.Windows.Forms.CheckBox
Me.drtxt = New System.Windows.Forms.TextBox
Me.dren = New System.Windows.Forms.CheckBox
Me.Command5 = New System.Windows.Forms.Button
Me.dmem = New System.Windows.Forms.GroupBox
Me.eoff = New System.Windows.Forms.CheckBox
Me.rxin = New System.Windows.Forms.CheckBox
Me.ptgF = New System.Windows.Forms.CheckBox
Me.pets = New System.Windows.Forms.CheckBox
Me.gpls = New System.Windows.Forms.CheckBox
Me.PTGwF = New System.Windows.Forms.CheckBox
Me.GTPF = New System.Windows.Forms.CheckBox
Me.pbunit = New System.Windows.Forms.TextBox
Me.DTD = New System.Windows.Forms.TextBox
Me.gledr = New System.Windows.Forms.CheckBox
Me.petledr = New System.Windows.Forms.CheckBox
Me.ln1r = New System.Windows.Forms.CheckBox
Me.ln4r = New System.Windows.Forms.CheckBox
Me.ln3r = New System.Windows.Forms.CheckBox
Me.ln2r = New System.Windows.Forms.CheckBox
Me.X = New System.Windows.Forms.TextBox
Me.nct = New System.Windows.Forms.CheckBox
Me.newuptime = New System.Windows.Forms.Timer(Me.components)
Me.Check1 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
Me.ib = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
Me.ReadWait = New System.Windows.Forms.Timer(Me.components)
Me.UPLOADSTART = New System.Windows.Forms.Timer(Me.components)
Me.Datrep.SuspendLayout()
CType(Me.co, System.ComponentModel.ISupportInitialize).BeginInit()
Me.GroupBox1.SuspendLayout()
Me.idtframe.SuspendLayout()
Me.GroupBox3.SuspendLayout()
Me.dtframe.SuspendLayout()
Me.Frame3.SuspendLayout()
Me.rep.SuspendLayout()
Me.dmem.SuspendLayout()
CType(Me.Check1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.ib, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'Datrep
'
Me.Datrep.BackColor = System.Drawing.SystemColors.Control
Me.Datrep.Controls.Add(Me.co)
Me.Datrep.Controls.Add(Me.GroupBox1)
Me.Datrep.Controls.Add(Me.stft)
Me.Datrep.Controls.Add(Me.Frame3)
Me.Datrep.Controls.Add(Me.PIC1VREF)
Me.Datrep.Controls.Add(Me.PIC1V)
Me.Datrep.Controls.Add(Me.PIC2VREF)
Me.Datrep.Controls.Add(Me.PIC2V)
Me.Datrep.Controls.Add(Me.NBOB)
Me.Datrep.Controls.Add(Me.rep)
Me.Datrep.Controls.Add(Me.Command5)
Me.Datrep.Controls.Add(Me.dmem)
Me.Datrep.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Datrep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
Me.Datrep.Location = New System.Drawing.Point(0, 0)
Me.Datrep.Name = "Datrep"
Me.Datrep.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Datrep.Size = New System.Drawing.Size(601, 321)
Me.Datrep.TabIndex = 0
Me.Datrep.TabStop = False
Me.Datrep.Text = "Watch window"
'
'co
'
Me.co.Enabled = True
Me.co.Location = New System.Drawing.Point(67, 283)
Me.co.Name = "co"
Me.co.OcxState = CType(resources.GetObject("co.OcxState"), System.Windows.Forms.AxHost.State)
Me.co.Size = New System.Drawing.Size(38, 38)
Me.co.TabIndex = 102
'
'GroupBox1
'
Me.GroupBox1.Controls.Add(Me.Button1)
Me.GroupBox1.Controls.Add(Me.idtframe)
Me.GroupBox1.Controls.Add(Me.GroupBox3)
Me.GroupBox1.Controls.Add(Me.dtframe)
Me.GroupBox1.Location = New System.Drawing.Point(281, 12)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(314, 394)
Me.GroupBox1.TabIndex = 1
Me.GroupBox1.TabStop = False
Me.GroupBox1.Text = "ECU identity"
'
'Button1
'
Me.Button1.Location = New System.Drawing.Point(91, 334)
Me.Button1.Name = "Button1"
Me.Button1.Size = New System.Drawing.Size(131, 35)
Me.Button1.TabIndex = 3
Me.Button1.Text = "Write"
Me.Button1.UseVisualStyleBackColor = True
'
'idtframe
'
Me.idtframe.Controls.Add(Me.TextBox3)
Me.idtframe.Controls.Add(Me.iddt)
Me.idtframe.Location = New System.Drawing.Point(6, 212)
Me.idtframe.Name = "idtframe"
Me.idtframe.Size = New System.Drawing.Size(302, 92)
Me.idtframe.TabIndex = 2
Me.idtframe.TabStop = False
Me.idtframe.Text = "Install date (ddmmyy)"
'
'TextBox3
'
Me.TextBox3.Location = New System.Drawing.Point(85, 40)
Me.TextBox3.MaxLength = 6
Me.TextBox3.Name = "TextBox3"
Me.TextBox3.Size = New System.Drawing.Size(205, 20)
Me.TextBox3.TabIndex = 6
'
'iddt
'
Me.iddt.AutoSize = True
Me.iddt.Location = New System.Drawing.Point(6, 43)
Me.iddt.Name = "iddt"
Me.iddt.Size = New System.Drawing.Size(81, 18)
Me.iddt.TabIndex = 4
Me.iddt.Text = "Write"
Me.iddt.UseVisualStyleBackColor = True
'
'GroupBox3
'
Me.GroupBox3.Controls.Add(Me.TextBox2)
Me.GroupBox3.Location = New System.Drawing.Point(6, 114)
Me.GroupBox3.Name = "GroupBox3"
Me.GroupBox3.Size = New System.Drawing.Size(302, 92)
Me.GroupBox3.TabIndex = 1
Me.GroupBox3.TabStop = False
Me.GroupBox3.Text = "Installer"
'
'TextBox2
'
Me.TextBox2.Location = New System.Drawing.Point(85, 41)
Me.TextBox2.MaxLength = 16
Me.TextBox2.Name = "TextBox2"
Me.TextBox2.Size = New System.Drawing.Size(205, 20)
Me.TextBox2.TabIndex = 5
'
'dtframe
'
Me.dtframe.Controls.Add(Me.TextBox1)
Me.dtframe.Controls.Add(Me.idck)
Me.dtframe.Location = New System.Drawing.Point(6, 16)
Me.dtframe.Name = "dtframe"
Me.dtframe.Size = New System.Drawing.Size(302, 92)
Me.dtframe.TabIndex = 0
Me.dtframe.TabStop = False
Me.dtframe.Text = "Serial number"
'
'TextBox1
'
Me.TextBox1.Location = New System.Drawing.Point(85, 39)
Me.TextBox1.MaxLength = 8
Me.TextBox1.Name = "TextBox1"
Me.TextBox1.Size = New System.Drawing.Size(205, 20)
Me.TextBox1.TabIndex = 4
'
'idck
'
Me.idck.AutoSize = True
Me.idck.Location = New System.Drawing.Point(5, 40)
Me.idck.Name = "idck"
Me.idck.Size = New System.Drawing.Size(81, 18)
Me.idck.TabIndex = 3
Me.idck.Text = "Write"
Me.idck.UseVisualStyleBackColor = True
'
'stft
'
Me.stft.AcceptsReturn = True
Me.stft.BackColor = System.Drawing.SystemColors.Window
Me.stft.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.stft.Cursor = System.Windows.Forms.Cursors.IBeam
Me.stft.ForeColor = System.Drawing.SystemColors.WindowText
Me.stft.Location = New System.Drawing.Point(24, 296)
Me.stft.MaxLength = 0
Me.stft.Name = "stft"
Me.stft.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.stft.Size = New System.Drawing.Size(25, 13)
Me.stft.TabIndex = 101
Me.stft.Text = "165"
Me.stft.Visible = False
'
'Frame3
'
Me.Frame3.BackColor = System.Drawing.SystemColors.Control
Me.Frame3.Controls.Add(Me.uppass)
Me.Frame3.Controls.Add(Me.pib)
Me.Frame3.Controls.Add(Me._ib_3)
Me.Frame3.Controls.Add(Me._ib_2)
Me.Frame3.Controls.Add(Me._ib_1)
Me.Frame3.Controls.Add(Me._ib_0)
Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame3.Location = New System.Drawing.Point(416, 320)
Me.Frame3.Name = "Frame3"
Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame3.Size = New System.Drawing.Size(113, 49)
Me.Frame3.TabIndex = 90
Me.Frame3.TabStop = False
Me.Frame3.Text = "dsstat"
Me.Frame3.Visible = False
'
'uppass
'
Me.uppass.BackColor = System.Drawing.SystemColors.Control
Me.uppass.Cursor = System.Windows.Forms.Cursors.Default
Me.uppass.ForeColor = System.Drawing.SystemColors.ControlText
Me.uppass.Location = New System.Drawing.Point(88, 24)
Me.uppass.Name = "uppass"
Me.uppass.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.uppass.Size = New System.Drawing.Size(17, 13)
Me.uppass.TabIndex = 100
Me.uppass.Text = "Check2"
Me.uppass.UseVisualStyleBackColor = False
'
'pib
'
Me.pib.BackColor = System.Drawing.SystemColors.Control
Me.pib.Cursor = System.Windows.Forms.Cursors.Default
Me.pib.ForeColor = System.Drawing.SystemColors.ControlText
Me.pib.Location = New System.Drawing.Point(72, 24)
Me.pib.Name = "pib"
Me.pib.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.pib.Size = New System.Drawing.Size(17, 13)
Me.pib.TabIndex = 95
Me.pib.Text = "pib"
Me.pib.UseVisualStyleBackColor = False
'
'_ib_3
'
Me._ib_3.BackColor = System.Drawing.SystemColors.Control
Me._ib_3.Cursor = System.Windows.Forms.Cursors.Default
Me._ib_3.ForeColor = System.Drawing.SystemColors.ControlText
Me.ib.SetIndex(Me._ib_3, CType(3, Short))
Me._ib_3.Location = New System.Drawing.Point(56, 24)
Me._ib_3.Name = "_ib_3"
Me._ib_3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._ib_3.Size = New System.Drawing.Size(17, 13)
Me._ib_3.TabIndex = 94
Me._ib_3.Text = "ib"
Me._ib_3.UseVisualStyleBackColor = False
'
'_ib_2
'
Me._ib_2.BackColor = System.Drawing.SystemColors.Control
Me._ib_2.Cursor = System.Windows.Forms.Cursors.Default
Me._ib_2.ForeColor = System.Drawing.SystemColors.ControlText
Me.ib.SetIndex(Me._ib_2, CType(2, Short))
Me._ib_2.Location = New System.Drawing.Point(40, 24)
Me._ib_2.Name = "_ib_2"
Me._ib_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._ib_2.Size = New System.Drawing.Size(17, 13)
Me._ib_2.TabIndex = 93
Me._ib_2.Text = "ib"
Me._ib_2.UseVisualStyleBackColor = False
'
'_ib_1
'
Me._ib_1.BackColor = System.Drawing.SystemColors.Control
Me._ib_1.Cursor = System.Windows.Forms.Cursors.Default
Me._ib_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.ib.SetIndex(Me._ib_1, CType(1, Short))
Me._ib_1.Location = New System.Drawing.Point(24, 24)
Me._ib_1.Name = "_ib_1"
Me._ib_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._ib_1.Size = New System.Drawing.Size(17, 13)
Me._ib_1.TabIndex = 92
Me._ib_1.Text = "ib"
Me._ib_1.UseVisualStyleBackColor = False
'
'_ib_0
'
Me._ib_0.BackColor = System.Drawing.SystemColors.Control
Me._ib_0.Cursor = System.Windows.Forms.Cursors.Default
Me._ib_0.ForeColor = System.Drawing.SystemColors.ControlText
Me.ib.SetIndex(Me._ib_0, CType(0, Short))
Me._ib_0.Location = New System.Drawing.Point(8, 24)
Me._ib_0.Name = "_ib_0"
Me._ib_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._ib_0.Size = New System.Drawing.Size(17, 13)
Me._ib_0.TabIndex = 91
Me._ib_0.Text = "ib"
Me._ib_0.UseVisualStyleBackColor = False
'
'PIC1VREF
'
Me.PIC1VREF.AcceptsReturn = True
Me.PIC1VREF.BackColor = System.Drawing.SystemColors.Control
Me.PIC1VREF.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.PIC1VREF.Cursor = System.Windows.Forms.Cursors.IBeam
Me.PIC1VREF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.PIC1VREF.ForeColor = System.Drawing.SystemColors.WindowText
Me.PIC1VREF.Location = New System.Drawing.Point(184, 248)
Me.PIC1VREF.MaxLength = 0
Me.PIC1VREF.Name = "PIC1VREF"
Me.PIC1VREF.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.PIC1VREF.Size = New System.Drawing.Size(185, 14)
Me.PIC1VREF.TabIndex = 65
Me.PIC1VREF.Text = "0"
'
'PIC1V
'
Me.PIC1V.AcceptsReturn = True
Me.PIC1V.BackColor = System.Drawing.SystemColors.Control
Me.PIC1V.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.PIC1V.Cursor = System.Windows.Forms.Cursors.IBeam
Me.PIC1V.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.PIC1V.ForeColor = System.Drawing.SystemColors.WindowText
Me.PIC1V.Location = New System.Drawing.Point(112, 248)
Me.PIC1V.MaxLength = 4
Me.PIC1V.Name = "PIC1V"
Me.PIC1V.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.PIC1V.Size = New System.Drawing.Size(41, 14)
Me.PIC1V.TabIndex = 64
Me.PIC1V.Text = "5000"
Me.PIC1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'PIC2VREF
'
Me.PIC2VREF.AcceptsReturn = True
Me.PIC2VREF.BackColor = System.Drawing.SystemColors.Control
Me.PIC2VREF.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.PIC2VREF.Cursor = System.Windows.Forms.Cursors.IBeam
Me.PIC2VREF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.PIC2VREF.ForeColor = System.Drawing.SystemColors.WindowText
Me.PIC2VREF.Location = New System.Drawing.Point(184, 232)
Me.PIC2VREF.MaxLength = 0
Me.PIC2VREF.Name = "PIC2VREF"
Me.PIC2VREF.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.PIC2VREF.Size = New System.Drawing.Size(177, 14)
Me.PIC2VREF.TabIndex = 61
Me.PIC2VREF.Text = "0"
'
'PIC2V
'
Me.PIC2V.AcceptsReturn = True
Me.PIC2V.BackColor = System.Drawing.SystemColors.Control
Me.PIC2V.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.PIC2V.Cursor = System.Windows.Forms.Cursors.IBeam
Me.PIC2V.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.PIC2V.ForeColor = System.Drawing.SystemColors.WindowText
Me.PIC2V.Location = New System.Drawing.Point(112, 232)
Me.PIC2V.MaxLength = 4
Me.PIC2V.Name = "PIC2V"
Me.PIC2V.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.PIC2V.Size = New System.Drawing.Size(41, 14)
Me.PIC2V.TabIndex = 60
Me.PIC2V.Text = "5000"
Me.PIC2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'NBOB
'
Me.NBOB.AcceptsReturn = True
Me.NBOB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
Me.NBOB.Cursor = System.Windows.Forms.Cursors.IBeam
Me.NBOB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.NBOB.ForeColor = System.Drawing.SystemColors.WindowText
Me.NBOB.Location = New System.Drawing.Point(61, 30)
Me.NBOB.MaxLength = 1
Me.NBOB.Name = "NBOB"
Me.NBOB.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.NBOB.Size = New System.Drawing.Size(25, 20)
Me.NBOB.TabIndex = 57
Me.NBOB.Text = "4"
Me.NBOB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.NBOB.Visible = False
'
'rep
'
Me.rep.BackColor = System.Drawing.SystemColors.Control
Me.rep.Controls.Add(Me.Command1)
Me.rep.Controls.Add(Me.comrep)
Me.rep.Controls.Add(Me.repen)
Me.rep.Controls.Add(Me.drtxt)
Me.rep.Controls.Add(Me.dren)
Me.rep.ForeColor = System.Drawing.SystemColors.ControlText
Me.rep.Location = New System.Drawing.Point(8, 328)
Me.rep.Name = "rep"
Me.rep.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.rep.Size = New System.Drawing.Size(401, 73)
Me.rep.TabIndex = 9
Me.rep.TabStop = False
Me.rep.Text = "Report "
Me.rep.Visible = False
'
'Command1
'
Me.Command1.BackColor = System.Drawing.SystemColors.Control
Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command1.Location = New System.Drawing.Point(376, 16)
Me.Command1.Name = "Command1"
Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command1.Size = New System.Drawing.Size(17, 17)
Me.Command1.TabIndex = 14
Me.Command1.UseVisualStyleBackColor = False
'
'comrep
'
Me.comrep.AcceptsReturn = True
Me.comrep.BackColor = System.Drawing.SystemColors.Window
Me.comrep.Cursor = System.Windows.Forms.Cursors.IBeam
Me.comrep.ForeColor = System.Drawing.SystemColors.WindowText
Me.comrep.Location = New System.Drawing.Point(24, 16)
Me.comrep.MaxLength = 160
Me.comrep.Name = "comrep"
Me.comrep.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.comrep.Size = New System.Drawing.Size(345, 20)
Me.comrep.TabIndex = 13
'
'repen
'
Me.repen.BackColor = System.Drawing.SystemColors.Control
Me.repen.Cursor = System.Windows.Forms.Cursors.Default
Me.repen.ForeColor = System.Drawing.SystemColors.ControlText
Me.repen.Location = New System.Drawing.Point(8, 16)
Me.repen.Name = "repen"
Me.repen.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.repen.Size = New System.Drawing.Size(57, 17)
Me.repen.TabIndex = 12
Me.repen.UseVisualStyleBackColor = False
'
'drtxt
'
Me.drtxt.AcceptsReturn = True
Me.drtxt.BackColor = System.Drawing.SystemColors.Window
Me.drtxt.Cursor = System.Windows.Forms.Cursors.IBeam
Me.drtxt.ForeColor = System.Drawing.SystemColors.WindowText
Me.drtxt.Location = New System.Drawing.Point(24, 40)
Me.drtxt.MaxLength = 0
Me.drtxt.Name = "drtxt"
Me.drtxt.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.drtxt.Size = New System.Drawing.Size(345, 20)
Me.drtxt.TabIndex = 11
'
'dren
'
Me.dren.BackColor = System.Drawing.SystemColors.Control
Me.dren.Cursor = System.Windows.Forms.Cursors.Default
Me.dren.ForeColor = System.Drawing.SystemColors.ControlText
Me.dren.Location = New System.Drawing.Point(8, 40)
Me.dren.Name = "dren"
Me.dren.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.dren.Size = New System.Drawing.Size(57, 13)
Me.dren.TabIndex = 10
Me.dren.UseVisualStyleBackColor = False
'
'Command5
'
Me.Command5.BackColor = System.Drawing.SystemColors.Control
Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command5.Location = New System.Drawing.Point(144, 288)
Me.Command5.Name = "Command5"
Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command5.Size = New System.Drawing.Size(121, 25)
Me.Command5.TabIndex = 1
Me.Command5.Text = "Unload Me"
Me.Command5.UseVisualStyleBackColor = False
'
'dmem
'
Me.dmem.BackColor = System.Drawing.SystemColors.Control
Me.dmem.Controls.Add(Me.eoff)
Me.dmem.Controls.Add(Me.rxin)
Me.dmem.Controls.Add(Me.ptgF)
Me.dmem.Controls.Add(Me.pets)
Me.dmem.Controls.Add(Me.gpls)
Me.dmem.Controls.Add(Me.PTGwF)
Me.dmem.Controls.Add(Me.GTPF)
Me.dmem.Controls.Add(Me.pbunit)
Me.dmem.Controls.Add(Me.DTD)
Me.dmem.Controls.Add(Me.gledr)
Me.dmem.Controls.Add(Me.petledr)
Me.dmem.Controls.Add(Me.ln1r)
Me.dmem.Controls.Add(Me.ln4r)
Me.dmem.Controls.Add(Me.ln3r)
Me.dmem.Controls.Add(Me.ln2r)
Me.dmem.Controls.Add(Me.X)
Me.dmem.Controls.Add(Me.nct)
Me.dmem.ForeColor = System.Drawing.SystemColors.ControlText
Me.dmem.Location = New System.Drawing.Point(8, 54)
Me.dmem.Name = "dmem"
Me.dmem.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.dmem.Size = New System.Drawing.Size(169, 89)
Me.dmem.TabIndex = 15
Me.dmem.TabStop = False
Me.dmem.Text = "Dmem"
'
'eoff
'
Me.eoff.BackColor = System.Drawing.SystemColors.Control
Me.eoff.Checked = True
Me.eoff.CheckState = System.Windows.Forms.CheckState.Checked
Me.eoff.Cursor = System.Windows.Forms.Cursors.Default
Me.eoff.ForeColor = System.Drawing.SystemColors.ControlText
Me.eoff.Location = New System.Drawing.Point(144, 16)
Me.eoff.Name = "eoff"
Me.eoff.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.eoff.Size = New System.Drawing.Size(17, 13)
Me.eoff.TabIndex = 82
Me.eoff.UseVisualStyleBackColor = False
'
'rxin
'
Me.rxin.BackColor = System.Drawing.SystemColors.Control
Me.rxin.Cursor = System.Windows.Forms.Cursors.Default
Me.rxin.ForeColor = System.Drawing.SystemColors.ControlText
Me.rxin.Location = New System.Drawing.Point(104, 64)
Me.rxin.Name = "rxin"
Me.rxin.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.rxin.Size = New System.Drawing.Size(17, 17)
Me.rxin.TabIndex = 81
Me.rxin.Text = "Check2"
Me.rxin.UseVisualStyleBackColor = False
'
'ptgF
'
Me.ptgF.BackColor = System.Drawing.SystemColors.Control
Me.ptgF.Cursor = System.Windows.Forms.Cursors.Default
Me.ptgF.ForeColor = System.Drawing.SystemColors.ControlText
Me.ptgF.Location = New System.Drawing.Point(24, 16)
Me.ptgF.Name = "ptgF"
Me.ptgF.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ptgF.Size = New System.Drawing.Size(17, 13)
Me.ptgF.TabIndex = 80
Me.ptgF.Text = "Check2"
Me.ptgF.UseVisualStyleBackColor = False
'
'pets
'
Me.pets.BackColor = System.Drawing.SystemColors.Control
Me.pets.Cursor = System.Windows.Forms.Cursors.Default
Me.pets.ForeColor = System.Drawing.SystemColors.ControlText
Me.pets.Location = New System.Drawing.Point(56, 16)
Me.pets.Name = "pets"
Me.pets.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.pets.Size = New System.Drawing.Size(17, 13)
Me.pets.TabIndex = 79
Me.pets.Text = "Check2"
Me.pets.UseVisualStyleBackColor = False
'
'gpls
'
Me.gpls.BackColor = System.Drawing.SystemColors.Control
Me.gpls.Cursor = System.Windows.Forms.Cursors.Default
Me.gpls.ForeColor = System.Drawing.SystemColors.ControlText
Me.gpls.Location = New System.Drawing.Point(40, 16)
Me.gpls.Name = "gpls"
Me.gpls.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.gpls.Size = New System.Drawing.Size(17, 13)
Me.gpls.TabIndex = 78
Me.gpls.Text = "Check2"
Me.gpls.UseVisualStyleBackColor = False
'
'PTGwF
'
Me.PTGwF.BackColor = System.Drawing.SystemColors.Control
Me.PTGwF.Cursor = System.Windows.Forms.Cursors.Default
Me.PTGwF.ForeColor = System.Drawing.SystemColors.ControlText
Me.PTGwF.Location = New System.Drawing.Point(32, 32)
Me.PTGwF.Name = "PTGwF"
Me.PTGwF.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.PTGwF.Size = New System.Drawing.Size(17, 13)
Me.PTGwF.TabIndex = 77
Me.PTGwF.Text = "Check2"
Me.PTGwF.UseVisualStyleBackColor = False
'
'GTPF
'
Me.GTPF.BackColor = System.Drawing.SystemColors.Control
Me.GTPF.Cursor = System.Windows.Forms.Cursors.Default
Me.GTPF.ForeColor = System.Drawing.SystemColors.ControlText
Me.GTPF.Location = New System.Drawing.Point(8, 16)
Me.GTPF.Name = "GTPF"
Me.GTPF.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.GTPF.Size = New System.Drawing.Size(17, 13)
Me.GTPF.TabIndex = 76
Me.GTPF.Text = "Check2"
Me.GTPF.UseVisualStyleBackColor = False
'
'pbunit
'
Me.pbunit.AcceptsReturn = True
Me.pbunit.BackColor = System.Drawing.SystemColors.Window
Me.pbunit.Cursor = System.Windows.Forms.Cursors.IBeam
Me.pbunit.ForeColor = System.Drawing.SystemColors.WindowText
Me.pbunit.Location = New System.Drawing.Point(8, 32)
Me.pbunit.MaxLength = 0
Me.pbunit.Name = "pbunit"
Me.pbunit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.pbunit.Size = New System.Drawing.Size(17, 20)
Me.pbunit.TabIndex = 48
Me.pbunit.Text = "0"
'
'DTD
'
Me.DTD.AcceptsReturn = True
Me.DTD.BackColor = System.Drawing.SystemColors.Window
Me.DTD.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DTD.ForeColor = System.Drawing.SystemColors.WindowText
Me.DTD.Location = New System.Drawing.Point(136, 56)
Me.DTD.MaxLength = 0
Me.DTD.Name = "DTD"
Me.DTD.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.DTD.Size = New System.Drawing.Size(25, 20)
Me.DTD.TabIndex = 28
Me.DTD.Text = "Text1"
Me.DTD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'gledr
'
Me.gledr.BackColor = System.Drawing.SystemColors.Control
Me.gledr.Cursor = System.Windows.Forms.Cursors.Default
Me.gledr.ForeColor = System.Drawing.SystemColors.ControlText
Me.gledr.Location = New System.Drawing.Point(80, 32)
Me.gledr.Name = "gledr"
Me.gledr.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.gledr.Size = New System.Drawing.Size(17, 13)
Me.gledr.TabIndex = 27
Me.gledr.Text = "Check3"
Me.gledr.UseVisualStyleBackColor = False
'
'petledr
'
Me.petledr.BackColor = System.Drawing.SystemColors.Control
Me.petledr.Cursor = System.Windows.Forms.Cursors.Default
Me.petledr.ForeColor = System.Drawing.SystemColors.ControlText
Me.petledr.Location = New System.Drawing.Point(128, 32)
Me.petledr.Name = "petledr"
Me.petledr.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.petledr.Size = New System.Drawing.Size(17, 17)
Me.petledr.TabIndex = 26
Me.petledr.Text = "petledr"
Me.petledr.UseVisualStyleBackColor = False
'
'ln1r
'
Me.ln1r.BackColor = System.Drawing.SystemColors.Control
Me.ln1r.Cursor = System.Windows.Forms.Cursors.Default
Me.ln1r.ForeColor = System.Drawing.SystemColors.ControlText
Me.ln1r.Location = New System.Drawing.Point(80, 16)
Me.ln1r.Name = "ln1r"
Me.ln1r.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ln1r.Size = New System.Drawing.Size(17, 17)
Me.ln1r.TabIndex = 25
Me.ln1r.Text = "Check3"
Me.ln1r.UseVisualStyleBackColor = False
'
'ln4r
'
Me.ln4r.BackColor = System.Drawing.SystemColors.Control
Me.ln4r.Cursor = System.Windows.Forms.Cursors.Default
Me.ln4r.ForeColor = System.Drawing.SystemColors.ControlText
Me.ln4r.Location = New System.Drawing.Point(128, 16)
Me.ln4r.Name = "ln4r"
Me.ln4r.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ln4r.Size = New System.Drawing.Size(17, 17)
Me.ln4r.TabIndex = 24
Me.ln4r.Text = "Check3"
Me.ln4r.UseVisualStyleBackColor = False
'
'ln3r
'
Me.ln3r.BackColor = System.Drawing.SystemColors.Control
Me.ln3r.Cursor = System.Windows.Forms.Cursors.Default
Me.ln3r.ForeColor = System.Drawing.SystemColors.ControlText
Me.ln3r.Location = New System.Drawing.Point(112, 16)
Me.ln3r.Name = "ln3r"
Me.ln3r.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ln3r.Size = New System.Drawing.Size(17, 17)
Me.ln3r.TabIndex = 23
Me.ln3r.Text = "Check3"
Me.ln3r.UseVisualStyleBackColor = False
'
'ln2r
'
Me.ln2r.BackColor = System.Drawing.SystemColors.Control
Me.ln2r.Cursor = System.Windows.Forms.Cursors.Default
Me.ln2r.ForeColor = System.Drawing.SystemColors.ControlText
Me.ln2r.Location = New System.Drawing.Point(96, 16)
Me.ln2r.Name = "ln2r"
Me.ln2r.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ln2r.Size = New System.Drawing.Size(17, 17)
Me.ln2r.TabIndex = 22
Me.ln2r.Text = "Check2"
Me.ln2r.UseVisualStyleBackColor = False
'
'X
'
Me.X.AcceptsReturn = True
Me.X.BackColor = System.Drawing.SystemColors.Window
Me.X.Cursor = System.Windows.Forms.Cursors.IBeam
Me.X.ForeColor = System.Drawing.SystemColors.WindowText
Me.X.Location = New System.Drawing.Point(48, 64)
Me.X.MaxLength = 0
Me.X.Name = "X"
Me.X.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.X.Size = New System.Drawing.Size(17, 20)
Me.X.TabIndex = 17
Me.X.Text = "0"
'
'nct
'
Me.nct.BackColor = System.Drawing.SystemColors.Control
Me.nct.Cursor = System.Windows.Forms.Cursors.Default
Me.nct.ForeColor = System.Drawing.SystemColors.ControlText
Me.nct.Location = New System.Drawing.Point(56, 32)
Me.nct.Name = "nct"
Me.nct.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.nct.Size = New System.Drawing.Size(17, 17)
Me.nct.TabIndex = 16
Me.nct.Text = "Check2"
Me.nct.UseVisualStyleBackColor = False
'
'newuptime
'
Me.newuptime.Interval = 2000
'
'ReadWait
'
Me.ReadWait.Interval = 500
'
'UPLOADSTART
'
Me.UPLOADSTART.Interval = 2000
'
'dtREP
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(603, 324)
Me.ControlBox = False
Me.Controls.Add(Me.Datrep)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Location = New System.Drawing.Point(203, 315)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "dtREP"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "Data Monitor"
Me.Datrep.ResumeLayout(False)
Me.Datrep.PerformLayout()
CType(Me.co, System.ComponentModel.ISupportInitialize).EndInit()
Me.GroupBox1.ResumeLayout(False)
Me.idtframe.ResumeLayout(False)
Me.idtframe.PerformLayout()
Me.GroupBox3.ResumeLayout(False)
Me.GroupBox3.PerformLayout()
Me.dtframe.ResumeLayout(False)
Me.dtframe.PerformLayout()
Me.Frame3.ResumeLayout(False)
Me.rep.ResumeLayout(False)
Me.rep.PerformLayout()
Me.dmem.ResumeLayout(False)
Me.dmem.PerformLayout()
CType(Me.Check1, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.ib, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
    Friend WithEvents ReadWait As System.Windows.Forms.Timer
    Friend WithEvents UPLOADSTART As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents idtframe As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents iddt As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents dtframe As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents idck As System.Windows.Forms.CheckBox
    Friend WithEvents co As AxMSCommLib.AxMSComm
#End Region 
End Class
