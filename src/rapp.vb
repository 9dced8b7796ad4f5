''' <summary>
''' The report form: the ECU data shown on the main window, three fields for the user, Print and Save.
''' </summary>
Public Class rapp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label1 to Label10 get no text here. rapp_Load fills each with one "caption : value" line
    ''' taken from the main window.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' The box names do not follow the screen order. TextBox2 sits beside Vehicle at y 240,
    ''' TextBox3 beside Plate at y 268, and TextBox1 beside Notes at y 296.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button

    ''' <summary>
    ''' The ten data labels stack 22 pixels apart, from y 12 to 210. The three caption and box rows
    ''' below them step 28 pixels, from y 240 to 296. The buttons sit at y 330.
    ''' </summary>
    Public Sub New()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.PrintButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 18)
        Me.Label2.Location = New System.Drawing.Point(12, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(440, 18)
        Me.Label3.Location = New System.Drawing.Point(12, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(440, 18)
        Me.Label4.Location = New System.Drawing.Point(12, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(440, 18)
        Me.Label5.Location = New System.Drawing.Point(12, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(440, 18)
        Me.Label6.Location = New System.Drawing.Point(12, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(440, 18)
        Me.Label7.Location = New System.Drawing.Point(12, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(440, 18)
        Me.Label8.Location = New System.Drawing.Point(12, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(440, 18)
        Me.Label9.Location = New System.Drawing.Point(12, 188)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(440, 18)
        Me.Label10.Location = New System.Drawing.Point(12, 210)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(440, 18)
        Me.Label12.Location = New System.Drawing.Point(12, 243)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 18)
        ' Tag and Text start as the same word. Text is the one shown, and Tag keeps the word as
        ' written here, in the same way the main form keeps ssound's key in Tag.
        Me.Label12.Tag = "Vehicle"
        Me.Label12.Text = "Vehicle"
        Me.TextBox2.Location = New System.Drawing.Point(125, 240)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(327, 20)
        Me.Label13.Location = New System.Drawing.Point(12, 271)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 18)
        Me.Label13.Tag = "Plate"
        Me.Label13.Text = "Plate"
        Me.TextBox3.Location = New System.Drawing.Point(125, 268)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(327, 20)
        Me.Label14.Location = New System.Drawing.Point(12, 299)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 18)
        Me.Label14.Tag = "Notes"
        Me.Label14.Text = "Notes"
        Me.TextBox1.Location = New System.Drawing.Point(125, 296)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(327, 20)
        Me.PrintButton.Location = New System.Drawing.Point(12, 330)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(105, 30)
        Me.PrintButton.Tag = "Print"
        Me.PrintButton.Text = "Print"
        Me.SaveButton.Location = New System.Drawing.Point(125, 330)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(105, 30)
        Me.SaveButton.Tag = "Save"
        Me.SaveButton.Text = "Save"
        Me.ClientSize = New System.Drawing.Size(464, 372)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.PrintButton)
        Me.Controls.Add(Me.SaveButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "rapp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.ResumeLayout(False)
        ' PerformLayout runs once, after all controls are added, so the suspended layout is
        ' applied in a single pass.
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' Fills the report with the ECU data that the main window shows.
    ''' </summary>
    Private Sub rapp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The bare type name gives the default instance of the main form. The report therefore
        ' copies what that window shows at the moment this form loads, not values read again from
        ' the ECU.
        Dim main As M3EXP = M3EXP
        Label1.Text = Riga(main.Label15.Text, main.serno.Text)
        Label2.Text = Riga(main.Label17.Text, main.instll.Text)
        Label3.Text = Riga(main.Label18.Text, main.instdt.Text)
        Label4.Text = Riga(main.labelhw.Text, main.HWV.Text)
        Label5.Text = Riga(main.labelfw.Text, main.FWV.Text)
        ' Each option line depends on its check box. For example, tcomm checked with ts.Text "250"
        ' gives "250 " followed by lblu0's text, and unchecked gives "-".
        Label6.Text = Riga(main.tcomm.Text, Opzione(main.tcomm.Checked, main.ts.Text, main.lblu0.Text))
        Label7.Text = Riga(main.acomm.Text, Opzione(main.acomm.Checked, main.tac.Text, main.lblu1.Text))
        Label8.Text = Riga(main.acommp.Text, Opzione(main.acommp.Checked, main.tacp.Text, main.lblu2.Text))
        ' The presscomm and deccomm handlers clear each other, so at most one is on. deccomm takes
        ' its value without Opzione because it is already known to be checked. With both off, the
        ' line shows the presscomm caption and "-".
        If main.deccomm.Checked Then
            Label9.Text = Riga(main.deccomm.Text, main.comdepresst.Text & " " & main.lblu4.Text)
        Else
            Label9.Text = Riga(main.presscomm.Text, Opzione(main.presscomm.Checked, main.compresst.Text, main.lblu3.Text))
        End If
        ' Two "caption : value" pairs share one line, joined by " - ". ssound.Text is already the
        ' translated word that its CheckedChanged handler set.
        Label10.Text = Riga(main.Label21.Text, main.ssound.Text) & " - " & Riga(main.Label23.Text, main.LSC.Text)
        ' This runs last, after every line is built, and uses the main form's ToolTip1. It is the
        ' same call the language handler makes for the main window.
        RefreshForm(Me, M3EXP.ToolTip1)
    End Sub

    ''' <summary>
    ''' For example, caption "Serial" and value "123" give "Serial : 123". Empty values still keep
    ''' the separator.
    ''' </summary>
    Private Function Riga(ByVal caption As String, ByVal value As String) As String
        Return caption & " : " & value
    End Function

    ''' <summary>
    ''' The value with its unit where the option is on, "-" where it is off.
    ''' </summary>
    Private Function Opzione(ByVal attiva As Boolean, ByVal valore As String, ByVal unita As String) As String
        ' Value and unit are joined by a single space, so an empty unit leaves a trailing space.
        If attiva Then Return valore & " " & unita
        Return "-"
    End Function

    Private Sub PrintButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' PrintDialog1 and PrintDocument1 belong to the main form. M3EXP_Load attached PrintReport
        ' to PrintDocument1.PrintPage, so the page drawing happens there.
        M3EXP.PrintDialog1.Document = M3EXP.PrintDocument1
        ' Printing starts only on OK. Cancel or closing the dialog prints nothing.
        If M3EXP.PrintDialog1.ShowDialog() = DialogResult.OK Then M3EXP.PrintDocument1.Print()
    End Sub

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Save hands off to LogReport and leaves this form open and its fields as they are.
        LogReport()
    End Sub
End Class
