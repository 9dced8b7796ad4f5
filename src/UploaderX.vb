' Hosts dtREP's GroupBox1 in a fixed tool window, fills its three text boxes from M3EXP whenever
' visibility changes, and on a click of dtREP.Button1 pads the first two values with spaces into
' idecu and idinst, stores the third in Datainst, sets dtREP.STATSTEP to 0 and starts the first
' range. Each STATSTEP change then sets a range of 248–255, 224–239 or 241–243 in
' dtREP.stadd/spadd and raises EEUPFLAG and eeupframe, or, at step 3, re-enables M3EXP's buttons
' and timers.
Imports System.Console


''' <summary>
''' The ECU identity box: the window that shows dtREP's GroupBox1 and writes what it holds.
''' </summary>
Public Class UploaderX
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Taking dtREP.Button1 into a WithEvents field lets the Handles clause on scrivi_Click catch
    ''' its Click.
    ''' </summary>
    Private WithEvents scrivi As Button = dtREP.Button1

    Public Sub New()
        Text = "ECU identity"
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        ' Placing the box at the origin and sizing the client area to it makes the window fit the
        ' box exactly.
        dtREP.GroupBox1.Location = New Point(0, 0)
        ClientSize = dtREP.GroupBox1.Size
        Controls.Add(dtREP.GroupBox1)
        AddHandler dtREP.STATSTEPChanged, AddressOf dtREP_STATSTEPChanged
    End Sub

    Private Sub UploaderX_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes are cancelled and turned into a hide, so the form and the box it holds
        ' stay available.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

    Private Sub UploaderX_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        dtREP.TextBox1.Text = M3EXP.serno.Text
        dtREP.TextBox2.Text = M3EXP.instll.Text
        dtREP.TextBox3.Text = M3EXP.instdt.Text


    End Sub

    Private Sub scrivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scrivi.Click
        Dim i As Integer
        Dim k As Integer
        idecu = dtREP.TextBox1.Text
        ' The loop runs 8 minus the length times, so "AB" gets six spaces and becomes eight
        ' characters; eight or more characters get none.
        For i = 0 To 7 - Len(dtREP.TextBox1.Text)
            idecu = idecu + " "
        Next i
        'per gli inst metto la lunghezza piu grande, ammettiamo
        idinst = dtREP.TextBox2.Text
        ' Same padding to sixteen characters: "XYZ" gets thirteen spaces.
        For k = 0 To 15 - Len(dtREP.TextBox2.Text)
            idinst = idinst + " "
        Next k
        Datainst = dtREP.TextBox3.Text
        dtREP.STATSTEP = 0
        idecuupcontr()
    End Sub

    Sub idecuupcontr()
        UPLOADTYPEID = True
        dtREP.ecount = 0
        dtREP.stadd = 248
        dtREP.spadd = 255
        dtREP.EEUPFLAG = True
        dtREP.eeupframe = True

    End Sub
    Sub instidecuupcontr()
        dtREP.ecount = 0
        dtREP.stadd = 224
        dtREP.spadd = 239
        dtREP.EEUPFLAG = True
        dtREP.eeupframe = True

    End Sub
    Sub instdtupcontr()
        dtREP.ecount = 0
        dtREP.stadd = 241
        dtREP.spadd = 243
        dtREP.EEUPFLAG = True
        dtREP.eeupframe = True

    End Sub
    Sub verifica()
        Dim i As Integer
        For i = 0 To 15
        Next i
    End Sub
    Sub correggiins(ByVal targetins_coor As Integer)

    End Sub

    Private Sub dtREP_STATSTEPChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case dtREP.STATSTEP
            Case 0
                M3EXP.intmon2.Text = "INIT.."

                ' Step 0 stops Timer1, and step 3 starts it again.
                M3EXP.Timer1.Enabled = False
                idecuupcontr()
            Case 1

                M3EXP.intmon2.Text = "INIT.."
                instidecuupcontr()
            Case 2
                M3EXP.intmon2.Text = "INIT.."
                instdtupcontr()

            Case 3
                M3EXP.intmon2.Text = "DO IT!"
                M3EXP.WriteButton.Enabled = True
                M3EXP.ReadButton.Enabled = True
                M3EXP.Timer1.Enabled = True
                dtREP.ReadWait.Enabled = True

        End Select
    End Sub

End Class
