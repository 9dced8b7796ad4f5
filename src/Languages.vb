''' <summary>
''' Translates form text from a dictionary file. GetWord reopens and scans the file for every key it
''' is given. GetChildControls flattens a form's control tree. RefreshForm walks that list and looks
''' up each control's Tag for its text, and Tag plus "TT" for its tooltip. get_num_from_byte is a
''' separate bit-position helper.
''' </summary>
Module Languages
    Public LanguageSet As String
    Public LanguageFilePath As String
    Function GetWord(ByVal WordID As String) As String
        Dim StrInput As String
        Dim Len_Str As Integer
        Dim FS As System.IO.StreamReader
        Dim Len_WordID As Integer
        Dim i As Integer
        Dim Results As String = ""

        ' The path is rebuilt on every call from LangDir and LangFile, so a change to either takes
        ' effect on the next lookup.
        LanguageFilePath = My.Application.Info.DirectoryPath & "\" & LangDir & "\" & LangFile & ".dec_dict"

        ' Any exception, such as a missing file, is swallowed and leaves the result empty; an
        ' empty WordID also returns empty without reading.
        Try
            FS = New System.IO.StreamReader(LanguageFilePath, System.Text.Encoding.GetEncoding(1252))
            If Not (WordID = "") Then
                StrInput = FS.ReadLine
                ' The first line must be the header; the second line is skipped unread.
                FS.ReadLine()

                If StrInput = "#DEC2001 Dictionary Module" Then
                    ' Comparing with Nothing treats it as an empty string, so the end of the file
                    ' or a blank line ends the scan, as does the first match.
                    Do While (StrInput <> Nothing) And (Results = "")
                        Try

                            StrInput = FS.ReadLine

                            Len_Str = Len(StrInput)
                            ' Len_WordID ends as the zero-based index of the last '#'. For
                            ' "Save#Speichern" it is 4, the key is "Save", and the result is the 9
                            ' characters from position 6, "Speichern".
                            For i = 0 To Len_Str
                                If Mid(StrInput, i + 1, 1) = "#" Then
                                    Len_WordID = i
                                End If
                            Next
                            If StrInput <> "#END" And StrInput <> "" Then
                                If Mid(StrInput, 1, Len_WordID) = WordID Then
                                    Results = Mid(StrInput, Len_WordID + 2, Len_Str - (Len_WordID + 1))
                                End If
                            End If


                        Catch
                        End Try
                    Loop
                Else
                    MsgBox("Sorry not valid dicionary file", MsgBoxStyle.Critical)
                End If
            End If
            FS.Close()
            FS = Nothing
        Catch
        End Try
        GetWord = Results
    End Function
    Function GetChildControls(ByVal ctrl As Control) As Control()
        Dim childControls As New ArrayList()
        Dim c As Control

        ' Add each child control to the ArrayList, recursively searching for
        ' their child controls to add as well
        For Each c In ctrl.Controls
            childControls.Add(c)
            ' Pre-order: each control comes before its own descendants.
            childControls.AddRange(GetChildControls(c))
        Next

        ' convert the ArrayList to an array of controls, and return it
        Return DirectCast(childControls.ToArray(GetType(System.Windows.Forms.Control)), Control())
    End Function
    Public Sub RefreshForm(ByVal TargetForm As Form, ByVal TT As ToolTip)
        Dim c As Control
        Dim WrdS As String
        Dim WrdTT As String


        For Each c In GetChildControls(TargetForm)
            If Not (c.Text = "") Then

                WrdS = Languages.GetWord(c.Tag)

                If WrdS <> "" Then
                    c.Text = WrdS
                End If
            End If

            If c.Tag <> "" Then

                ' The tooltip key is the Tag plus "TT", and it is looked up even when the control
                ' has no text.
                WrdTT = Languages.GetWord(c.Tag & "TT")
                If WrdTT <> "" Then
                    TT.SetToolTip(c, WrdTT)
                End If
            End If
        Next
        TargetForm.Opacity = 100
    End Sub
    Function get_num_from_byte(ByVal value As Byte) As Integer
        Dim i As Integer = 128
        Dim j As Byte = 8
        ' Bits are cleared from the top and the loop stops once none remain, so the result is the
        ' 1-based position of the lowest set bit. For 12 the loop stops after i=4 with j=2, giving
        ' 3. For 0 the loop is skipped and the result is 9.
        While value <> 0
            If value >= i Then value -= i
            j -= 1
            i /= 2
        End While
        Return j + 1
    End Function
End Module
