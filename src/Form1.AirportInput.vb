' Handles Form1's airport input panel: testing the distance between a looked-up position and typed
' coordinates, validating airport and runway fields into fixed-width lines in the editor list
' ListBox3, committing those lines to ListBox1, and clearing the editor list. Copying writes one
' airport header line when ListBox3 is empty, then one runway line per call. The airport boxes
' stay filled between copies while the runway boxes are cleared after each one. Committing
' requires empty runway boxes, moves every editor line into ListBox1, records the ICAO in
' IcaoListBox and removes matching lines from ListBox2. The copy and clear handlers refuse to run
' while EditAirport is True.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the first coordinate pair from the line getAirportStr returns for the departure text
    ''' and the second pair from the latitude and longitude input boxes. It then writes the distance
    ''' in both boxes, or '?' and a warning when any of the four values is absent.
    ''' </summary>
    Private Sub btnTestDistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestDistance.Click

        Dim selItem As String
        Dim ZeilenInhalt As String = ""
        Dim rwyText As String = ""
        Dim distinNm As Integer = 0
        Dim distinKM As Integer = 0
        Dim cNow As String = ""

        ' These are Object and start at 0, so an unfilled coordinate still holds a number. The
        ' missing flag, not these values, decides whether a distance is computed.
        Dim aptLat, inputLat, inputLon As Object
        Dim aptLon As Object

        Dim missing As Integer = 0

        selItem = ""

        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)
        Button9.Visible = False

        aptLat = 0 : aptLon = 0 : inputLat = 0 : inputLon = 0

        cNow = txtInputDeparture.Text
        cNow = Trim(cNow)
        ' The trimmed departure text is joined to itself around an underscore, so 'ABCD' becomes
        ' 'ABCD_ABCD'. That combined string is what getAirportStr receives along with 'D'.
        ZeilenInhalt = cNow & "_" & cNow

        If ZeilenInhalt > "" Then
            selItem = getAirportStr(ZeilenInhalt, "D")

            ' ####
            If Len(selItem) > 73 Then
                ' Characters 58–73 of the returned line, trimmed, give the first coordinate. Val
                ' stops at the first character that isn't part of a number and gives 0 for empty
                ' text, so "46.993200" gives 46.9932.
                rwyText = selItem.Substring(58, 16)
                rwyText = Trim(rwyText)
                aptLat = Val(rwyText)
            Else
                missing = 1
            End If
            ' The longitude is everything from index 82 to the end, so the line must be longer
            ' than 82 characters to leave any text to parse.
            If Len(selItem) > 82 Then
                rwyText = selItem.Substring(82, Len(selItem) - 82) ' Longitude_1
                rwyText = Trim(rwyText)
                aptLon = Val(rwyText)
            Else
                missing = 1
            End If
            '####

            rwyText = txtInputLatitude.Text
            rwyText = Trim(rwyText)
            If rwyText > "" Then
                ' Val always reads '.' as the decimal separator, whatever the system culture, so a
                ' comma-typed '46,99' yields 46.
                inputLat = Val(rwyText)
            Else
                missing = 1
            End If
            rwyText = txtInputLongitude.Text
            rwyText = Trim(rwyText)
            If rwyText > "" Then
                inputLon = Val(rwyText)
            Else
                missing = 1
            End If

            ' Any missing coordinate sets missing, and the distance is computed only when all four
            ' values were found.
            If missing = 0 Then
                ' distance gets the same four values twice; only the unit argument changes, 'N'
                ' for the first box and 'K' for the km box.
                distinNm = distance(aptLat, aptLon, inputLat, inputLon, "N")
                txtInputDistance.Text = distinNm.ToString
                ' result in km
                distinKM = distance(aptLat, aptLon, inputLat, inputLon, "K")
                txtInputDistanceKm.Text = distinKM.ToString

            Else
                ' On failure three boxes show '?', including the departure entry, so it must be
                ' retyped before testing again.
                txtInputDistance.Text = "?"
                txtInputDistanceKm.Text = "?"
                txtInputDeparture.Text = "?"
                MsgBox("Latitude / Longitude not correct." & vbCrLf & vbCrLf & "The Airport Data Fields must be complete." & vbCrLf & "Input Airport Data or Select 1. Airport Editor-List Item" & vbCrLf & vbCrLf & "Check Destination Airport-Data if marked 'deleted' or wrong!")
            End If

        Else
            txtDistance.Text = "?"
            txtInputDistanceKm.Text = "?"
            txtInputDeparture.Text = "?"
            MsgBox("Latitude / Longitude not correct." & vbCrLf & vbCrLf & "The Airport Data Fields must be complete." & vbCrLf & "Input Airport Data or Select 1. Airport Editor-List Item" & vbCrLf & vbCrLf & "Check Destination Airport-Data if marked 'deleted' or wrong!")
        End If

    End Sub


    ''' <summary>
    ''' Validates the airport and runway boxes and, when no check fails, appends fixed-width lines
    ''' to ListBox3: an airport header only when the list is empty, then a runway line. Each failing
    ''' check shows its own message, so one click can raise several dialogs.
    ''' </summary>
    Private Sub btnCopyInputIntoList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyInputIntoList.Click

        Dim z As Integer
        Dim zNow As Integer = ListBox3.Items.Count
        Dim zNowL1 As Integer = ListBox1.Items.Count

        Dim aptLine As String = ""
        Dim rwyText As String = ""
        ' err stays 0 only if every check passes. Checks set it to 1 or -1, and it is only
        ' compared with 0, so the sign carries no meaning.
        Dim err As Integer = 0
        Dim apt As String = ""

        Dim s1 As String
        Dim decimals As String
        Dim p As Integer

        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)
        Button9.Visible = False

        If EditAirport = True Then
            MsgBox("While Editing this function is 'OFF'." & vbCrLf & vbCrLf & "Use the red [C] buttons for copy Rwy + Apt-Data into the Airport Editor-List." & vbCrLf & vbCrLf & "Click on List-Items for deleting or modifying Airport or Runway Items.")
            Exit Sub
        End If

        ' s1 Icao
        s1 = txtInputIcao.Text
        s1 = Trim(s1)

        ' The duplicate scan needs a loaded ListBox1 and a typed ICAO. It compares the trimmed
        ' first four characters of each loaded line longer than 60 characters with the code and
        ' stops at the first match.
        If zNowL1 > 0 Then
            If s1 > "" Then
                For z = 0 To zNowL1 - 1 Step 1
                    rwyText = ListBox1.Items(z)
                    apt = rwyText.Substring(0, 4)
                    apt = Trim(apt)
                    If Len(rwyText) > 60 And apt = s1 Then
                        err = 1
                        MsgBox("Airport: " & s1 & "  already existing in Airport File 'apts.txt'" & vbCrLf & vbCrLf & "Use [Edit Airport] if you want to change Apt or Rwy Data.")
                        Exit For
                    End If
                Next z

            Else
                err = 1
                MsgBox("Missing: ICAO  code.")
            End If
        Else
            err = 1
            MsgBox("First Load Airports - click on [Load Apt's]")
        End If

        s1 = Trim(txtInputIcao.Text)
        If Len(s1) < 3 Or s1 = "" Then
            err = -1
            If Len(s1) < 3 Then
                MsgBox("ICAO Airport: " & s1 & " Code must have a minimum of 3 digit or maximum 4 digit!")
            ElseIf s1 = "" Then
                MsgBox("Airport code 'ICAO' missing.")
            End If
        End If

        txtInputIcao.Text = Trim(txtInputIcao.Text)

        s1 = Trim(txtInputAptName.Text)
        If s1 = "" Then
            err = -1
            MsgBox("Airport Name missing!")
        End If

        txtInputAptName.Text = Trim(txtInputAptName.Text)

        s1 = Trim(txtInputElevation.Text)
        If s1 = "" Then
            err = 1
            MsgBox("Airport Elevation missing!")
        End If

        ' Commas become dots in the box itself before checking, so '46,993200' passes and is later
        ' stored as '46.993200'.
        txtInputLatitude.Text = Replace(txtInputLatitude.Text, ",", ".")
        s1 = txtInputLatitude.Text
        s1 = Trim(s1)
        ' p is the 1-based position of the first dot, and the decimals are everything after it.
        ' For '-110.234000' p is 5 and Mid from 6 gives '234000', six digits, which passes;
        ' '46.9932' gives four and fails. With no dot p is 0, so the whole text counts as decimals
        ' and usually triggers a second message too.
        p = InStr(1, s1, ".", CompareMethod.Text)
        If p = 0 Then
            err = 1
            MsgBox("Latitude " & s1 & "  wrong (example: 46.993200 or -110.234000)")
        End If
        decimals = Trim(Mid(s1, p + 1, Len(s1)))

        If Len(decimals) < 6 Or Len(decimals) > 6 Then
            err = 1
            MsgBox("Latitude " & s1 & "  wrong (requested 6 decimals)" & vbCrLf & vbCrLf & "(example: 46.993200 or -110.234000)")
        End If

        txtInputLongitude.Text = Replace(txtInputLongitude.Text, ",", ".")
        s1 = txtInputLongitude.Text
        s1 = Trim(s1)
        p = InStr(1, s1, ".", CompareMethod.Text)
        If p = 0 Then
            err = 1
            MsgBox("Longitude " & s1 & "  wrong (example: 46.993200 or -110.234000)")
        End If
        decimals = Trim(Mid(s1, p + 1, Len(s1)))

        If Len(decimals) < 6 Or Len(decimals) > 6 Then
            err = 1
            MsgBox("Longitude " & s1 & "  wrong (requested 6 decimals)" & vbCrLf & vbCrLf & "(example: 46.993200 or -110.234000)")
        End If

        s1 = txtInputRwyId.Text
        s1 = Trim(s1)
        ' Only minimum lengths are checked: 2 for the runway ID and 3 for the course, so a course
        ' of '35' fails while '035' passes.
        If Len(s1) < 2 Then
            err = 1
            MsgBox("Rwy ID " & s1 & "  wrong (example: 09 or 09R or 35L or 35)")
        End If
        s1 = txtInputCourse.Text
        s1 = Trim(s1)
        If Len(s1) < 3 Then
            err = 1
            MsgBox("Rwy Course " & s1 & "  wrong (example: 360 or 001 or 035 or 250)")
        End If
        ' An empty frequency becomes the placeholder '---', which skips the format check.
        ' Otherwise the text needs a dot and at least 6 characters, so '110.90' passes and '110.9'
        ' fails.
        If Trim(txtInputFrequency.Text) = "" Then txtInputFrequency.Text = "---"
        txtInputFrequency.Text = Replace(txtInputFrequency.Text, ",", ".")
        s1 = Trim(txtInputFrequency.Text)
        If s1 <> "---" Then
            p = InStr(1, s1, ".", CompareMethod.Text)
            If p = 0 Or Len(s1) < 6 Then
                err = 1
                MsgBox("Ils Frequency: " & s1 & "  wrong (example: 110.90 or 108.85 or [left empty])")
            End If
        End If

        ' Runway coordinates are optional: an empty box passes, while a filled one needs a dot and
        ' exactly six decimals like the airport coordinates.
        txtrwylat.Text = Replace(txtrwylat.Text, ",", ".")
        s1 = Trim(txtrwylat.Text)
        p = InStr(1, s1, ".", CompareMethod.Text)
        If p = 0 And s1 > "" Then
            err = 1
            MsgBox("Rwy-Latitude " & s1 & "  wrong (example: 46.993200 or -110.234000)")
        End If
        If s1 > "" Then
            decimals = Trim(Mid(s1, p + 1, Len(s1)))
            If Len(decimals) < 6 Or Len(decimals) > 6 Then
                err = 1
                MsgBox("Rwy-Latitude " & s1 & "  wrong (requested 6 decimals)" & vbCrLf & vbCrLf & "(example: 46.993200 or -110.234000)")
            End If
        End If

        txtrwylon.Text = Replace(txtrwylon.Text, ",", ".")
        s1 = Trim(txtrwylon.Text)
        p = InStr(1, s1, ".", CompareMethod.Text)
        If p = 0 And s1 > "" Then
            err = 1
            MsgBox("Rwy-Longitude " & s1 & "  wrong (example: 46.993200 or -110.234000)")
        End If
        If s1 > "" Then
            decimals = Trim(Mid(s1, p + 1, Len(s1)))
            If Len(decimals) < 6 Or Len(decimals) > 6 Then
                err = 1
                MsgBox("Rwy-Longitude " & s1 & "  wrong (requested 6 decimals)" & vbCrLf & vbCrLf & "(example: 46.993200 or -110.234000)")
            End If
        End If

        ' After any failure the '---' placeholder set above is cleared, so the box is empty again
        ' for correction.
        If err <> 0 And Trim(txtInputFrequency.Text) = "---" Then
            txtInputFrequency.Text = ""
        End If

        ' With an empty editor list the header is written first. LSet pads on the right, RSet on
        ' the left, and both cut longer text to the width. The zero-based columns are ICAO 0–5,
        ' name 6–50, elevation 51–57, latitude 58–73 and longitude 74–93, so a 50-character name
        ' loses its last 5 characters.
        If zNow = 0 And err = 0 Then
            txtInputIcao.Text = Trim(txtInputIcao.Text)
            aptLine = aptLine & LSet(txtInputIcao.Text, 6)

            txtInputAptName.Text = Trim(txtInputAptName.Text)
            aptLine = aptLine & LSet(txtInputAptName.Text, 45)

            txtInputElevation.Text = Trim(txtInputElevation.Text)
            aptLine = aptLine & RSet(txtInputElevation.Text, 7)

            txtInputLatitude.Text = Trim(txtInputLatitude.Text)
            aptLine = aptLine & RSet(txtInputLatitude.Text, 16)

            txtInputLongitude.Text = Trim(txtInputLongitude.Text)
            aptLine = aptLine & RSet(txtInputLongitude.Text, 20)

            ListBox3.Items.Add(aptLine)
            aptLine = ""

            ' The runway line is ID in 9 columns, course 20, frequency 16, runway latitude 29 and
            ' longitude 20, all right-aligned, 94 characters in total. An empty frequency is
            ' stored as '---'.
            txtInputRwyId.Text = Trim(txtInputRwyId.Text)
            aptLine = aptLine & RSet(txtInputRwyId.Text, 9)

            txtInputCourse.Text = Trim(txtInputCourse.Text)
            aptLine = aptLine & RSet(txtInputCourse.Text, 20)

            txtInputFrequency.Text = Trim(txtInputFrequency.Text)
            If Trim(txtInputFrequency.Text) = "" Then txtInputFrequency.Text = "---"
            aptLine = aptLine & RSet(txtInputFrequency.Text, 16)

            txtrwylat.Text = Trim(txtrwylat.Text)
            aptLine = aptLine & RSet(txtrwylat.Text, 29)

            txtrwylon.Text = Trim(txtrwylon.Text)
            aptLine = aptLine & RSet(txtrwylon.Text, 20)
            ListBox3.Items.Add(aptLine)

            ' Only the runway and distance boxes are cleared; the airport boxes keep their values
            ' so more runways can be copied for the same airport.
            txtInputRwyId.Text = ""
            txtInputCourse.Text = ""
            txtInputFrequency.Text = ""

            txtrwylat.Text = ""
            txtrwylon.Text = ""

            txtInputDistanceKm.Text = ""
            txtInputDistance.Text = ""

        ElseIf err = 0 Then
            ' With a header already in the list only a runway line is appended, and the distance
            ' boxes are left as they are.
            aptLine = ""
            txtInputRwyId.Text = Trim(txtInputRwyId.Text)
            aptLine = aptLine & RSet(txtInputRwyId.Text, 9)

            txtInputCourse.Text = Trim(txtInputCourse.Text)
            aptLine = aptLine & RSet(txtInputCourse.Text, 20)

            txtInputFrequency.Text = Trim(txtInputFrequency.Text)
            If Trim(txtInputFrequency.Text) = "" Then txtInputFrequency.Text = "---"
            aptLine = aptLine & RSet(txtInputFrequency.Text, 16)

            txtrwylat.Text = Trim(txtrwylat.Text)
            aptLine = aptLine & RSet(txtrwylat.Text, 29)

            txtrwylon.Text = Trim(txtrwylon.Text)
            aptLine = aptLine & RSet(txtrwylon.Text, 20)
            ListBox3.Items.Add(aptLine)

            txtInputRwyId.Text = ""
            txtInputCourse.Text = ""
            txtInputFrequency.Text = ""

            txtrwylat.Text = ""
            txtrwylon.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Commits the editor list to ListBox1 after confirmation. The code comes from the ICAO box or,
    ''' when that is empty, from the first four characters of the first editor line.
    ''' </summary>
    Private Sub btnAddInputToAirportFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddInputToAirportFile.Click

        Dim zNowI As Integer
        Dim editorCount As Integer = ListBox3.Items.Count
        Dim icaoCount As Integer = IcaoListBox.Items.Count

        Dim aptLine As String = ""
        Dim Count As Integer
        Dim countI As Integer = 0
        Dim z1 As Integer = 0
        Dim s1 As String = ""
        Dim airportExist As Boolean = False
        Dim Msg As String
        Dim Result As MsgBoxResult
        Dim AddAllowed As Boolean = True
        Dim apt As String

        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)
        Button9.Visible = False

        Msg = "Confirm add/save this Airport ?"

        ' Text left in any runway box means a runway was typed but not copied, so the commit is
        ' refused until it is copied or cleared.
        If Trim(txtInputRwyId.Text) > "" Or Trim(txtInputCourse.Text) > "" Or Trim(txtInputFrequency.Text) > "" Or Trim(txtrwylat.Text) > "" Or Trim(txtrwylon.Text) > "" Then
            MsgBox("Runway Data Fields not cleared!" & vbCrLf & vbCrLf & "Use [C] copy or [Copy to Editor] into Airport Editor-List." & vbCrLf & vbCrLf & " OR " & vbCrLf & vbCrLf & "Clear/Delete Fields")
            Exit Sub
        End If

        If editorCount > 0 Then

            ' The style values add up to 4 + 16 + 32 + 256 = 308. Since 16 + 32 equals the
            ' exclamation value 48, the dialog shows Yes/No with the exclamation icon and No as
            ' the default button.
            Result = MsgBox(Msg, MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Add this Airport to your Airport List.")

            If Result = MsgBoxResult.Yes Then

                apt = Trim(txtInputIcao.Text)
                If apt = "" Then
                    s1 = ListBox3.Items.Item(0)
                    apt = Trim(Mid(s1, 1, 4))
                End If
                If apt = "" Then
                    MsgBox("Can't read Icao Name")
                End If
                ' Every loaded line is scanned with no early exit, so the last match visited
                ' decides the result; that is the lowest-indexed match. AddAllowed starts
                ' True. A match sets it False, unless that line's characters 7–10 read "????".
                For zNowI = ListBox1.Items.Count - 1 To 0 Step -1
                    s1 = ListBox1.Items.Item(zNowI)
                    s1 = Trim(Mid(s1, 1, 4))
                    If s1 = apt Then
                        AddAllowed = False
                        s1 = ListBox1.Items.Item(zNowI)
                        s1 = Trim(Mid(s1, 7, 4))
                        If s1 = "????" Then AddAllowed = True
                    End If
                Next

                If AddAllowed = True Then
                    ' Lines are appended in editor order, header first and runways after; the
                    ' editor list is cleared afterwards.
                    For Count = 0 To editorCount - 1 Step 1
                        aptLine = ListBox3.Items.Item(Count)
                        ListBox1.Items.Add(aptLine)
                    Next Count


                    MsgBox("Airport: " & apt & " Added/Saved to Airport List.")

                    ListBox3.Items.Clear()

                    airportExist = False
                    ' The code is added to IcaoListBox only if no trimmed entry already equals it,
                    ' and only then is TextBox1 refreshed with the new count.
                    For Count = 0 To icaoCount - 1 Step 1
                        aptLine = IcaoListBox.Items.Item(Count)
                        aptLine = Trim(aptLine)
                        If aptLine = apt Then airportExist = True
                    Next Count
                    If airportExist = False Then
                        IcaoListBox.Items.Add(apt)

                        countI = IcaoListBox.Items.Count
                        TextBox1.Text = countI.ToString
                    End If

                    ' Walking ListBox2 from the last index down keeps RemoveAt from shifting items
                    ' not yet visited. Every line whose trimmed first four characters equal the
                    ' code is removed, and the box is hidden once empty.
                    z1 = ListBox2.Items.Count - 1
                    While z1 >= 0
                        s1 = ListBox2.Items.Item(z1)
                        s1 = Trim(Mid(s1, 1, 4))
                        If s1 = apt Then ListBox2.Items.RemoveAt(z1)
                        z1 = z1 - 1
                    End While
                    If ListBox2.Items.Count <= 0 Then
                        ListBox2.Visible = False
                    End If

                    ' The counter rises by one per airport, not per line added. Val of an empty
                    ' box is 0, so the first commit shows 1.
                    countI = Val(txtList1Count.Text)
                    countI = countI + 1
                    txtList1Count.Text = countI.ToString

                    txtInputIcao.Text = ""
                    txtInputAptName.Text = ""
                    txtInputElevation.Text = ""
                    txtInputLatitude.Text = ""
                    txtInputLongitude.Text = ""

                    txtInputRwyId.Text = ""
                    txtInputCourse.Text = ""
                    txtInputFrequency.Text = ""

                    txtInputDistance.Text = ""
                    txtInputDistanceKm.Text = ""

                    txtrwylat.Text = ""
                    txtrwylon.Text = ""
                Else
                    MsgBox("Apt: " & apt & " already existing!")
                End If
            End If
        Else
            MsgBox("No Airport Data found in ListBox.")
        End If

    End Sub

    ''' <summary>
    ''' Shows different instructions depending on EditAirport; both name one existing destination
    ''' ICAO as required for the distance test.
    ''' </summary>
    Private Sub btnHelpTestDistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpTestDistance.Click

        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)
        If EditAirport = True Then
            MsgBox("(1) For distance test copy Airport into data fields. Click on 1. Editor-List Item." & vbCrLf & vbCrLf & "(2) You must Input 1 existing Destination Airport into the 'Dest icao' Field.")
        Else
            MsgBox("(1) For distance test the Airport data fields must be completed." & vbCrLf & vbCrLf & "(2) You must Input 1 existing Destination Airport into the 'Dest icao' Field.")
        End If
    End Sub


    ''' <summary>
    ''' After a Yes, empties only the editor list and leaves the input boxes untouched. Does nothing
    ''' but warn while EditAirport is True.
    ''' </summary>
    Private Sub btnClearListBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearListBox3.Click

        Dim Z1 As Integer = ListBox3.Items.Count
        Dim Msg As String
        Dim Result As MsgBoxResult
        Dim Stil As MsgBoxStyle

        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)
        Button9.Visible = False

        If EditAirport = True Then
            MsgBox("While Editing this function is 'OFF'." & vbCrLf & vbCrLf & "Use the red [C] buttons for copy Rwy + Apt-Data into the Apt-Editor-List." & vbCrLf & vbCrLf & "Click on List-Items for deleting or modifying single Rwy-Records-Items.")
            Exit Sub
        End If

        Msg = "Confirm Delete List ?" & vbCrLf & vbCrLf & "Actual Airport Data Fields are saved."
        ' This uses the same combined style as the commit dialog, with No as the default button,
        ' so pressing Enter keeps the list.
        Stil = MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
        If Z1 > 0 Then
            Result = MsgBox(Msg, Stil, "Clear / Delete only Airport Editor-List.")
            If Result = MsgBoxResult.Yes Then
                ListBox3.Items.Clear()
                Button9.Visible = False
            End If
        Else
            MsgBox("Airport Editor-List is empty")
        End If

    End Sub

End Class
