' Handles the airport editor list on Form1. ListBox3 holds one airport record at index 0, followed
' by runway records, all as fixed-width text lines. Buttons 5 and 6 validate the input text boxes
' and pad their values into such lines: the airport line goes into slot 0 and runway lines are
' appended. A left click on ListBox3 reverses this by slicing a line back into the boxes, and a
' runway line is taken out of the list so it can be edited and re-added. Buttons 3 and 4 reorder
' runway lines without touching slot 0, ListBox1 holds the loaded airport file lines searched by
' ICAO code, and Button9 replaces apts.txt with New_apts.txt in the current directory.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every mouse release over the list. A click on an item first selects it; a right
    ''' click stops there so the selection can feed the up/down buttons, while a left click loads
    ''' the item into the edit boxes.
    ''' </summary>
    Private Sub ListBox3_MouseUp(sender As Object, e As MouseEventArgs) Handles ListBox3.MouseUp
        Dim i As Integer = ListBox3.Items.Count ' Declare variables.
        Dim j As Integer
        Dim k As Integer
        Dim s0 As String = ""
        Dim b As Boolean
        Dim t0 As String = ""
        Dim s As Integer = 0
        b = False
        If i > 0 Then
            s0 = ListBox3.SelectedItem
            j = ListBox3.SelectedIndex
            ' IndexFromPoint returns -1 when the pointer is not over an item, so the earlier
            ' selection is kept in that case.
            k = ListBox3.IndexFromPoint(New Point(e.X, e.Y))
            If k >= 0 Then
                ListBox3.SelectedItem = ListBox3.Items(k)
                s0 = ListBox3.SelectedItem
                j = ListBox3.SelectedIndex
            End If
            If e.Button = MouseButtons.Right Then

            Else
                ' Index 0 is the airport line and its fields are cut out at fixed positions; Mid
                ' counts from 1 and Substring from 0, so Substring(61, 20) starts at the 62nd
                ' character.
                If j = 0 Then
                    ' The airport record
                    txtInputIcao.Text = Trim(Mid(s0, 1, 4))
                    txtInputAptName.Text = Trim(Mid(s0, 7, 38))
                    txtInputElevation.Text = Trim(Mid(s0, 52, 9))
                    If Len(s0) > 60 Then
                        txtInputLatitude.Text = Trim(s0.Substring(61, 20))
                    End If
                    If Len(s0) > 80 Then
                        ' Longitude takes everything from the 82nd character to the end of the
                        ' line.
                        txtInputLongitude.Text = Trim(s0.Substring(81, Len(s0) - 81))
                    End If
                ElseIf j > 0 Then
                    b = False ' ask if data needs to be cleared first
                    ' The String > "" tests are true for any non-empty trimmed text, so one filled
                    ' runway box is enough to block loading another runway and overwriting edits
                    ' not yet re-added.
                    If Trim(txtInputRwyId.Text) > "" Or Trim(txtInputCourse.Text) > "" Or Trim(txtInputFrequency.Text) > "" Or Trim(txtrwylat.Text) > "" Or Trim(txtrwylon.Text) > "" Then
                        b = True
                        MsgBox("Runway Data Fields not cleared!" + vbCrLf + vbCrLf + "Clear/Delete Fields or " + vbCrLf + vbCrLf + "[C] copy / Re-Insert into Airport Editor-List.")
                    End If
                    If b = False Then
                        ' A full RWY record to be moved to the upper boxes
                        txtInputRwyId.Text = Trim(Mid(s0, 2, 10))
                        txtInputCourse.Text = Trim(Mid(s0, 25, 8))
                        t0 = Trim(Mid(s0, 40, 8))
                        ' A frequency slice without a dot, such as a stored "---", is shown as
                        ' "---", which the add button accepts as no ILS frequency.
                        s = InStr(1, t0, ".", CompareMethod.Text)
                        If s = 0 Then
                            t0 = "---"
                        End If
                        txtInputFrequency.Text = t0
                        If Len(s0) > 60 Then
                            txtrwylat.Text = Trim(s0.Substring(61, 20))
                        End If
                        If Len(s0) > 80 Then
                            txtrwylon.Text = Trim(s0.Substring(81, Len(s0) - 81))
                        End If
                        ' The runway line leaves the list while its values sit in the boxes; it
                        ' comes back only when re-added with Button6, which appends it at the end.
                        Try
                            ListBox3.Items.RemoveAt(j)
                        Catch ex As Exception
                        End Try
                    End If
                End If


            End If
        End If ' list counter >0
    End Sub

    ' up
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim m As Integer
        Dim j As Integer
        j = ListBox3.SelectedIndex
        Button9.Visible = False
        ' Moves up only from index 2 on, since m must stay above 0; e.g. j = 3 inserts a copy at
        ' 2, the original shifts to 4 and is removed, and 2 is reselected.
        If ((ListBox3.SelectedIndex > 0) And (j <> -1)) Then
            m = ListBox3.SelectedIndex - 1
            If m > 0 Then ' don't move it to #1
                ' The copy is inserted first and the original, now at j + 1, removed after, so the list
                ' never loses the record between the two steps.
                ListBox3.Items.Insert(m, ListBox3.SelectedItem)
                ListBox3.Items.RemoveAt(j + 1)
                ListBox3.SelectedIndex = m
            End If
            ' Latitude, Longitude = fixed at #1
        End If
    End Sub
    ' down
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim m As Integer
        Dim j As Integer
        j = ListBox3.SelectedIndex
        Button9.Visible = False
        ' Moves a runway line down one place when it is neither the airport line (j > 0) nor the
        ' last item. E.g. j = 1 in a four-item list: the copy goes to 3, removing the original at
        ' 1 shifts the copy to 2, which is then selected as m - 1.
        If ((ListBox3.SelectedIndex < ListBox3.Items.Count - 1) And (j <> -1)) Then
            m = ListBox3.SelectedIndex + 2
            If (m > 0) And (j > 0) Then ' don't move on #1 # / don't move down out of the list
                ListBox3.Items.Insert(m, ListBox3.SelectedItem)
                ListBox3.Items.RemoveAt(ListBox3.SelectedIndex)
                ListBox3.SelectedIndex = m - 1
            End If
        End If
    End Sub

    ' Insert a new Apt-record)
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim iapt As Integer
        Dim irwy As Integer
        Dim vsearch As String
        Dim s As String
        Dim s1 As String
        Dim w As Boolean
        Dim er0 As String
        Dim t0 As String = ""
        Dim s0 As String = ""
        vsearch = "2" ' default value to start icao search
        iapt = ListBox1.Items.Count
        irwy = ListBox3.Items.Count
        w = False
        Dim sc As MsgBoxStyle
        Dim p As Integer = 0
        Dim decimals As String = ""
        Button9.Visible = False
        t0 = Trim(txtInputIcao.Text)
        ' The duplicate check runs only when airports are loaded and the ICAO code has at least 3
        ' characters; it compares the code with the trimmed first four characters of each ListBox1
        ' line longer than 60 characters and stops at the first match.
        If iapt > 0 And Len(t0) > 2 Then
            If t0 > "" Then
                For i = 0 To iapt - 1
                    s = ListBox1.Items(i)
                    vsearch = s.Substring(0, 4)
                    vsearch = Trim(vsearch)
                    If Len(s) > 60 And vsearch = t0 Then
                        w = True
                        MsgBox("Airport: " + t0 + "  already existing in Airport File 'apts.txt'")
                        Exit For
                    End If
                Next
            Else
                MsgBox("Missing: ICAO  code.")
            End If
        Else
            ' Without loaded airports or with a short code, w blocks the record; only one of the
            ' two messages is shown.
            w = True
            If iapt < 1 Then
                er0 = "Load Airports - click on [Load Apt's]"
                sc = MsgBoxStyle.Question + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2
                s1 = "[Load Apt's]"
                MsgBox(er0, sc, s1)
            ElseIf Len(t0) < 3 Then
                w = True
                er0 = "Icao code must have a minimum of 3 digit's" + vbCrLf + vbCrLf + " and maximum 4 digit's!"
                sc = MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2
                s1 = "Wrong Icao code: " + t0
                MsgBox(er0, sc, s1)
            End If
        End If
        ' Each check below sets w and shows its own message, so several messages can appear for
        ' one click and the record is built only when all pass.
        If Not w Then
            t0 = Trim(txtInputIcao.Text)
            If Len(t0) < 3 Or t0 = "" Then
                w = True
                If Len(t0) < 3 Then
                    MsgBox("ICAO Airport: " + t0 + " Code must have a minimum of 3 digit or maximum 4 digit!")
                ElseIf t0 = "" Then
                    MsgBox("Airport code 'ICAO' missing.")
                End If
            End If
            txtInputIcao.Text = Trim(txtInputIcao.Text)

            t0 = Trim(txtInputAptName.Text)
            If t0 = "" Then
                w = True
                MsgBox("Airport Name missing!")
            End If
            txtInputAptName.Text = Trim(txtInputAptName.Text)
            t0 = Trim(txtInputElevation.Text)
            If t0 = "" Then
                w = True
                MsgBox("Airport Elevation missing!")
            End If
            txtInputLatitude.Text = Replace(txtInputLatitude.Text, ",", ".")
            t0 = txtInputLatitude.Text ' 46.99320 / -110.23400
            t0 = Trim(t0)
            ' InStr gives the 1-based position of the first dot, or 0. Exactly six characters must
            ' follow it: "46.993200" gives p = 3 and "993200", which passes, while "46.9932"
            ' leaves four and fails. With no dot, p = 0 makes the decimals the whole text, so that
            ' case can also raise the second message.
            p = InStr(1, t0, ".", CompareMethod.Text)
            If p = 0 Then
                w = True
                MsgBox("Latitude " + t0 + "  wrong (example: 46.993200 or -110.234000)")
            End If
            decimals = Trim(Mid(t0, p + 1, Len(t0)))
            If Len(decimals) < 6 Or Len(decimals) > 6 Then
                w = True
                MsgBox("Latitude " + t0 + "  wrong (requested 6 decimals)" + vbCrLf + vbCrLf + "(example: 46.993200 or -110.234000)")
            End If
            ' Longitude goes through the same comma-to-dot and six-decimal checks as latitude.
            txtInputLongitude.Text = Replace(txtInputLongitude.Text, ",", ".")
            t0 = txtInputLongitude.Text ' 46.99320 / -110.23400
            t0 = Trim(t0)
            p = InStr(1, t0, ".", CompareMethod.Text)
            If p = 0 Then
                w = True
                MsgBox("Longitude " + t0 + "  wrong (example: 46.993200 or -110.234000)")
            End If
            decimals = Trim(Mid(t0, p + 1, Len(t0)))
            If Len(decimals) < 6 Or Len(decimals) > 6 Then
                w = True
                MsgBox("Longitude " + t0 + "  wrong (requested 6 decimals)" + vbCrLf + vbCrLf + "(example: 46.993200 or -110.234000)")
            End If

        End If
        ' Builds a 94-character line: LSet pads or cuts ICAO to 6 and name to 45 characters, and
        ' RSet right-aligns elevation in 7, latitude in 16 and longitude in 20.
        If Not w Then
            txtInputIcao.Text = Trim(txtInputIcao.Text)
            s0 = s0 + LSet(txtInputIcao.Text, 6)
            txtInputAptName.Text = Trim(txtInputAptName.Text)
            s0 = s0 + LSet(txtInputAptName.Text, 45)
            txtInputElevation.Text = Trim(txtInputElevation.Text)
            s0 = s0 + RSet(txtInputElevation.Text, 7)
            txtInputLatitude.Text = Trim(txtInputLatitude.Text)
            s0 = s0 + RSet(txtInputLatitude.Text, 16)
            txtInputLongitude.Text = Trim(txtInputLongitude.Text)
            s0 = s0 + RSet(txtInputLongitude.Text, 20)
            ' An existing list keeps its runway lines and only slot 0 is overwritten; an empty
            ' list gets the airport line as its first item, which Button6 requires before it
            ' accepts runways.
            If irwy > 0 Then 'Insert the Airport Record into the List #1
                ListBox3.Items.Item(0) = s0
            Else
                ListBox3.Items.Add(s0)
            End If
            txtInputIcao.Text = ""
            txtInputAptName.Text = ""
            txtInputElevation.Text = ""
            txtInputLatitude.Text = ""
            txtInputLongitude.Text = ""


        End If

    End Sub
    ' Add a RWY record to the list
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim irwy As Integer
        Dim s0 As String
        Dim s1 As String
        Dim er0 As Integer
        Dim decimals As String = ""
        er0 = 0
        Dim p As Integer = 0
        s1 = ""
        irwy = ListBox3.Items.Count
        Button9.Visible = False
        ' Runway lines may only follow an airport line, so an empty list stops here before any
        ' validation.
        If irwy = 0 Then
            MsgBox("Airport Record missing!")
            Return
        End If
        s1 = txtInputRwyId.Text
        s1 = Trim(s1)
        ' Rwy ID and course are checked only for a minimum trimmed length of 2 and 3 characters,
        ' not for content.
        If Len(s1) < 2 Then
            er0 = 1
            MsgBox("Rwy ID " + s1 + "  wrong (example: 09 or 09R or 35L or 35)")
        End If
        s1 = txtInputCourse.Text
        s1 = Trim(s1)
        If Len(s1) < 3 Then
            er0 = 1
            MsgBox("Rwy Course " + s1 + "  wrong (example: 360 or 001 or 035 or 250)")
        End If
        ' An empty frequency becomes "---", the no-ILS marker; any other value needs a dot and at
        ' least 6 characters, e.g. "110.90" passes and "110.9" fails.
        If Trim(txtInputFrequency.Text) = "" Then
            txtInputFrequency.Text = "---"
        End If
        txtInputFrequency.Text = Replace(txtInputFrequency.Text, ",", ".")
        s1 = Trim(txtInputFrequency.Text)
        If s1 <> "---" Then
            p = InStr(1, s1, ".", CompareMethod.Text)
            If p = 0 Or Len(s1) < 6 Then
                er0 = 1
                MsgBox("Ils Frequency: " + s1 + "  wrong (example: 110.90 or 108.85 or [left empty])")
            End If
        End If
        ' Runway coordinates are optional: a blank box passes, while a filled one needs a dot and
        ' exactly six decimals, as for the airport.
        txtrwylat.Text = Replace(txtrwylat.Text, ",", ".")
        s1 = Trim(txtrwylat.Text)
        p = InStr(1, s1, ".", CompareMethod.Text)
        If p = 0 And s1 > "" Then
            er0 = 1
            MsgBox("Rwy-Latitude " + s1 + "  wrong (example: 46.993200 or -110.234000)")
        End If
        If s1 > "" Then
            decimals = Trim(Mid(s1, p + 1, Len(s1)))
            If Len(decimals) < 6 Or Len(decimals) > 6 Then
                er0 = 1
                MsgBox("Rwy-Latitude " + s1 + "  wrong (requested 6 decimals)" + vbCrLf + vbCrLf + "(example: 46.993200 or -110.234000)")
            End If
        End If
        txtrwylon.Text = Replace(txtrwylon.Text, ",", ".")
        s1 = Trim(txtrwylon.Text)
        p = InStr(1, s1, ".", CompareMethod.Text)
        If p = 0 And s1 > "" Then
            er0 = 1
            MsgBox("Rwy-Longitude " + s1 + "  wrong (example: 46.993200 or -110.234000)")
        End If
        If s1 > "" Then
            decimals = Trim(Mid(s1, p + 1, Len(s1)))
            If Len(decimals) < 6 Or Len(decimals) > 6 Then
                er0 = 1
                MsgBox("Rwy-Longitude " + s1 + "  wrong (requested 6 decimals)" + vbCrLf + vbCrLf + "(example: 46.993200 or -110.234000)")
            End If
        End If

        ' On failure the "---" placeholder set above is cleared, so the box shows the empty entry
        ' again.
        If er0 = 1 And Trim(txtInputFrequency.Text) = "---" Then
            txtInputFrequency.Text = ""
        End If

        ' The runway line is right-aligned in widths 9, 20, 16, 29 and 20, also 94 characters, and
        ' appended after the existing entries.
        If er0 = 0 Then
            s0 = ""

            txtInputRwyId.Text = Trim(txtInputRwyId.Text)
            s0 = s0 + RSet(txtInputRwyId.Text, 9)
            txtInputCourse.Text = Trim(txtInputCourse.Text)
            s0 = s0 + RSet(txtInputCourse.Text, 20)
            txtInputFrequency.Text = Trim(txtInputFrequency.Text)
            If Trim(txtInputFrequency.Text) = "" Then
                txtInputFrequency.Text = "---"
            End If
            s0 = s0 + RSet(txtInputFrequency.Text, 16)
            txtrwylat.Text = Trim(txtrwylat.Text)
            s0 = s0 + RSet(txtrwylat.Text, 29)
            txtrwylon.Text = Trim(txtrwylon.Text)
            s0 = s0 + RSet(txtrwylon.Text, 20)
            ListBox3.Items.Add(s0) ' Add new Rwy record
            ' Now clear-up the section
            txtInputRwyId.Text = ""
            txtInputCourse.Text = ""
            txtInputFrequency.Text = ""
            txtrwylat.Text = ""
            txtrwylon.Text = ""
        End If
    End Sub

    ' Edit Help
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        MsgBox("Editor Click procedure." + vbCrLf + vbCrLf + _
               "- EDIT Rwy > Select Item with Left-Mouse. (Re-Insert using the [C] Button)" + vbCrLf + vbCrLf + _
               "- Move Rwy Up/Down > (1)Select Item with Right-Mouse (2)Use RwyUp/RwyDn Buttons." + vbCrLf + vbCrLf + _
               "- DELETE Rwy > (1)Edit Rwy (2)Use Button [Delete Rwy] or [Clear Rwy Data]." + vbCrLf + vbCrLf + _
               "- EDIT Airport Data > Select 1. Airport Editor-List Item. (Re-Insert using the [C] Button)" + vbCrLf + _
               "-- you can't delete the Airport Data List Item. You can modify the Airport Data.")
    End Sub

    'Find Airport
    Private Sub FindIcaoApt(ByVal searchString As String)
        ' Selects the first ListBox1 line whose trimmed first four characters equal the trimmed
        ' search text. An empty search or empty list does nothing, and a miss leaves the selection
        ' unchanged and shows a message.
        Dim iapt As Integer = ListBox1.Items.Count
        Dim vsearch As String
        Dim i As Integer = 0
        Dim lsearch As Boolean
        Dim s As String = ""
        Dim v As String = ""
        vsearch = Trim(searchString)
        lsearch = False
        If iapt > 0 And vsearch.Length > 0 Then
            For i = 0 To iapt - 1
                s = ListBox1.Items(i)
                v = Trim(Mid(s, 1, 4))
                If v = vsearch And Not lsearch Then
                    lsearch = True
                    ListBox1.SelectedIndex = i
                    Exit For
                End If
            Next
            If Not lsearch Then
                MsgBox("Airport: " + vsearch + " not found")
            End If
        End If


    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        FindIcaoApt(TextBox2.Text)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' CurDir is the process's current directory, so both file names resolve there and not
        ' necessarily next to the executable.
        Dim sNewf As String = CurDir()
        Dim sOldf As String = ""
        sOldf = sNewf + "\" + "apts.txt"
        sNewf = sNewf + "\" + "New_apts.txt"
        ' Without New_apts.txt no file is touched. Otherwise apts.txt is deleted first because
        ' RenameFile fails when the target name exists, and RenameFile takes only the new name,
        ' not a path.
        If My.Computer.FileSystem.FileExists(sNewf) Then
            If My.Computer.FileSystem.FileExists(sOldf) Then
                File.Delete(sOldf)
            End If
            My.Computer.FileSystem.RenameFile(sNewf, "apts.txt")
            Button9.Visible = False
            ' Success is judged by apts.txt existing after the rename.
            If My.Computer.FileSystem.FileExists(sOldf) Then
                MsgBox("New apts.txt File created.")
            Else
                MsgBox("Could not create / Rename 'New_apts.txt' into 'apts.txt' - pls. check you working Folder.")
            End If
        Else

            Button9.Visible = False
            MsgBox("No previous New_apts.txt File found! Make sure you create a New_apts.txt file.")
        End If

    End Sub

End Class
