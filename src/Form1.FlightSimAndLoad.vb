' Connects to a running flight simulator through FSUIPC, polls it every 200 ms to show the
' simulator version, magnetic heading, altitude, height and position, and loads airport records
' from apts.txt into ListBox1. Form1_Load opens the connection, which starts Timer1, and each tick
' calls Process before reading offset values, with getCompass and Norm360 turning raw heading data
' into a 0–360 heading. Clicking caption labels copies those live readings into the airport and
' runway input fields. getAirportStr searches the lines loaded by btnGetApts_Click, and distance
' with its helpers gives great-circle distance between two positions.
Imports System.Math
Imports FSUIPC

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are declared WithEvents so that Handles clauses on this form's methods can bind
    ''' to their events.
    ''' </summary>
    Private WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents TextBox1 As System.Windows.Forms.TextBox
    Private WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Button3 As System.Windows.Forms.Button
    Private WithEvents Button4 As System.Windows.Forms.Button
    Private WithEvents Button5 As System.Windows.Forms.Button
    Private WithEvents Button6 As System.Windows.Forms.Button
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Button7 As System.Windows.Forms.Button
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents TextBox2 As System.Windows.Forms.TextBox
    Private WithEvents Button8 As System.Windows.Forms.Button
    Private WithEvents Button9 As System.Windows.Forms.Button


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The connection is opened before the window is made topmost, so a failure message appears
        ' while the form is loading.
        OpenFSUIPC()

        ' The flags keep the window's current size and position, so the zeros are ignored.
        SetWindowPos(Me.Handle, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOSIZE Or SWP_NOMOVE)

    End Sub


    Private Sub OpenFSUIPC()
        ' Attempts to open a connection to FSUIPC within FS

        Try
            FSUIPCConnection.Open()

            ' Timer1 is set up only after Open returns, so a failed open never starts polling; 200
            ' ms gives five reads per second.
            Timer1.Interval = 200
            Timer1.Enabled = True


        Catch ex As Exception
            MessageBox.Show(ex.Message, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Close the FSUIPC connection

        FSUIPCConnection.Close()
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Timer event handler to read and update the display.
        Try

            ' Process fetches every registered offset from the simulator in one exchange, so all
            ' .Value reads below come from this refresh.
            FSUIPCConnection.Process()


            Try

                ' A failure here shows its own message and then lets the rest of the tick
                ' continue.
                Select Case FsVersion.Value


                    Case 1

                        lblFsVersion.Text = "FS98"

                    Case 2

                        lblFsVersion.Text = "FS2000"

                    Case 3

                        lblFsVersion.Text = "CFS2"

                    Case 4

                        lblFsVersion.Text = "CFS1"

                    Case 5

                        lblFsVersion.Text = "Fly!"

                    Case 6

                        lblFsVersion.Text = "FS2002"

                    Case 7

                        lblFsVersion.Text = "FS2004"

                    Case 8

                        lblFsVersion.Text = "FSX"

                    Case Else

                        lblFsVersion.Text = "FS ?"

                End Select


            Catch ex As Exception

                MessageBox.Show(ex.Message, AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

            txtCompass.Text = getCompass().ToString("0")

            ' The raw value is divided by 2^32 and multiplied by 3.28084 feet per metre; assigning
            ' the Double to a Long rounds it to whole feet.
            Dim aircraftAlt As Long = Altitude.Value / 4294967296.0 * 3.28084

            txtAlt.Text = aircraftAlt.ToString()


            ' A result outside the Short range throws an OverflowException, which ends up in the
            ' silent catch at the bottom of this handler.
            Dim aircraftAGL As Short = GroundAlt.Value * 3.28084

            txtAgl.Text = aircraftAGL.ToString()

            ' lat1 and lon1 are class-level fields, so the last position read stays available
            ' between ticks.
            lat1 = LatAircraft.Value
            lat1 = lat1 * 90 / 42957189152768000.0

            lon1 = LonAircraft.Value
            ' Dividing by 2^64 and multiplying by 360 turns the raw longitude into degrees.
            lon1 = lon1 * 360 / 18446744073709551616.0

            txtlatitude.Text = lat1.ToString("f6")

            ' Under a culture that uses a decimal comma, the comma is replaced so the text always
            ' uses a dot, and the label click handlers copy it as shown.
            txtlatitude.Text = Replace(txtlatitude.Text, ",", ".")


            txtlongitude.Text = lon1.ToString("f6")

            txtlongitude.Text = Replace(txtlongitude.Text, ",", ".")


        Catch ex As FSUIPCException

            ' Only a lost send to the simulator stops the timer and closes the connection; the
            ' user must restart the application to reconnect.
            If (ex.FSUIPCErrorCode = FSUIPCError.FSUIPC_ERR_SENDMSG) Then

                Timer1.Enabled = False

                FSUIPCConnection.Close()

                MessageBox.Show("The connection to Flight Sim has been lost.", AppTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else
                ' Some other error: like any other below, it shows no message and polling goes on.

            End If

        Catch ex As Exception

            ' Do not show any message boxes.

        End Try


    End Sub

    'Ritorna la direzione effettiva in gradi adattata ad un range da 0 a 360°
    Function Norm360(ByVal h As Decimal) As Decimal
        ' Adds or subtracts 360 once to bring a heading into range, with exactly 0 shown as 360:
        ' for example -2 gives 358, 370 gives 10 and 0 gives 360.
        If h > 360 Then
            Norm360 = h - 360
        ElseIf h = 0 Then
            Norm360 = 360
        ElseIf h < 0 Then
            Norm360 = h + 360
        Else
            Norm360 = h
        End If
    End Function


    ''' <summary>
    ''' Returns the heading corrected for gyro drift and magnetic variation, and also stores that
    ''' variation in MagVariation and the result in CompassDec.
    ''' </summary>
    Function getCompass() As Double

        Dim gd As Double

        ' Drift and variation use a 360/65536 scale, while the true heading uses 360/2^32; the
        ' arithmetic runs in Decimal and then converts back to Double.
        gd = CDbl(CDec(gyroDrift.Value) * 360 / 65536)

        Dim brgT As Double
        Dim magVar As Double


        Dim compass As Double

        brgT = CDbl(CDec(playerHeadingTrue.Value) * 360 / (65536D * 65536D)) + gd                ' Bearingd rispetto al Nord Geografico (True)
        magVar = CDbl(CDec(magneticVariation.Value) * 360 / 65536)                             ' Declinazione magnetica
        ' Worked example: a true bearing of 3 with a variation of 5 gives -2, which Norm360 turns
        ' into 358.
        compass = brgT - magVar

        MagVariation = magVar

        compass = Norm360(compass)


        CompassDec = compass

        Return compass

    End Function


    ''' <summary>
    ''' Uses the spherical law of cosines: the central angle in degrees times 60 minutes times
    ''' 1.1515 gives statute miles, which is the result for any unit other than "K" or "N".
    ''' </summary>
    Function distance(ByVal lat1, ByVal lon1, ByVal lat2, ByVal lon2, ByVal unit)

        Dim theta, dist

        theta = lon1 - lon2

        dist = Sin(deg2rad(lat1)) * Sin(deg2rad(lat2)) + Cos(deg2rad(lat1)) * Cos(deg2rad(lat2)) * Cos(deg2rad(theta))

        dist = acos(dist)

        dist = rad2deg(dist)

        distance = dist * 60 * 1.1515


        Select Case UCase(unit)

            Case "K"

                ' "K" converts the result to kilometres (1.609344 per statute mile) and "N"
                ' converts it to nautical miles (0.8684); the check on the unit ignores case.
                distance = distance * 1.609344

            Case "N"

                distance = distance * 0.8684

        End Select

    End Function


    ''' <summary>
    ''' Builds arccos from Atan because the formula divides by zero at ±1, so those two ends are
    ''' handled directly: 1 keeps the result at 0 and -1 returns PI; for example 0 gives PI/2.
    ''' </summary>
    Function acos(ByVal rad)

        Dim result

        result = 0

        If Abs(rad) <> 1 Then
            result = PI / 2 - Atan(rad / Sqrt(1 - rad * rad))
        ElseIf rad = -1 Then
            result = PI
        End If

        acos = result

    End Function

    Function deg2rad(ByVal Deg)

        deg2rad = (Deg * PI) / 180


    End Function

    Function rad2deg(ByVal Rad)

        rad2deg = (Rad * 180) / PI

    End Function


    ''' <summary>
    ''' These caption handlers copy the current live reading into the matching input field, so the
    ''' user can capture a position, elevation or course while sitting at the spot in the simulator.
    ''' </summary>
    Private Sub lblElevation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblElevation.Click
        txtInputElevation.Text = txtAgl.Text
    End Sub

    Private Sub lblAirportLat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAirportLat.Click
        txtInputLatitude.Text = txtlatitude.Text
    End Sub

    Private Sub lblAirportLon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAirportLon.Click
        txtInputLongitude.Text = txtlongitude.Text
    End Sub

    Private Sub lblRwyCourse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRwyCourse.Click
        txtInputCourse.Text = txtCompass.Text

    End Sub

    Private Sub lblRwyLat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRwyLat.Click
        txtrwylat.Text = txtlatitude.Text

    End Sub

    Private Sub lblRwyLon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRwyLon.Click
        txtrwylon.Text = txtlongitude.Text

    End Sub

    Private Sub btnGetApts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetApts.Click

        Dim askToOverwrite As Boolean = False
        Dim loadFile As Boolean = True

        Dim aptsFile As String = ""
        Dim aptsLine As String = ""
        Dim msglist As String = ""

        Dim LineCount As Integer = 0

        Dim workString As String = ""

        Dim AptLine As Integer = 0


        ' The path is built from the current working directory, which need not be the executable's
        ' folder.
        aptsFile = CurDir()
        aptsFile = aptsFile + "\apts.txt"

        Dim ctx1 As Integer = ListBox1.Items.Count


        Dim ctx2 As Integer = ListBox2.Items.Count


        Dim ctx3 As Integer = ListBox3.Items.Count

        askToOverwrite = False

        loadFile = True

        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)

        msglist = "You overwrite any changed data!" + vbCrLf + vbCrLf + "Confirm ?"

        ' If ListBox1 has items
        If ctx1 > 0 Then

            askToOverwrite = True

        End If

        ' If ListBox2 has items
        If ctx2 > 0 Then

            askToOverwrite = True

            Button9.Visible = False

            ListBox2.Visible = True
            msglist = "There are Records marked as deleted!" + vbCrLf + vbCrLf + "You overwrite any changed data!" + vbCrLf + vbCrLf + "Confirm ?"
        End If

        ' If ListBox3 has items
        If ctx3 > 0 Then

            askToOverwrite = True

        End If

        ' The user is asked to confirm only when ListBox1 holds data; otherwise the file loads
        ' straight into the empty lists.
        If ctx1 = 0 Then
            askToOverwrite = False
        End If


        Dim title As String = ""
        Dim Msgvar As MsgBoxStyle


        Msgvar = MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical
        title = "Re-Load original apts.txt Data."

        Dim Ret As MsgBoxResult

        If askToOverwrite Then

            Ret = MsgBox(msglist, Msgvar, title)

            If Ret = MsgBoxResult.Yes Then

                loadFile = True

                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                ListBox3.Items.Clear()

                ListBox2.Visible = False

                IcaoListBox.Items.Clear()

                txtList1Count.Text = ""

            Else

                loadFile = False

            End If

        End If


        If My.Computer.FileSystem.FileExists(aptsFile) And loadFile Then

            ProgressBar7.Visible = True
            ProgressBar7.Value = 0


            'Open the file in Sequential Input mode.
            FileOpen(1, aptsFile, OpenMode.Input)

            ' The first pass counts non-blank lines only to set the progress bar maximum, and then
            ' the file is read again to load it.
            Do Until EOF(1)

                aptsLine = Trim(LineInput(1)) 'VB legge l'intera riga

                If aptsLine > "" Then 'Verify if line input has a value...

                    LineCount = LineCount + 1 'count non-blank lines

                End If

            Loop


            'Close file #1.
            FileClose(1)

            ProgressBar7.Maximum = LineCount

            LineCount = 0
            'Open the file in Sequential Input mode.
            FileOpen(1, aptsFile, OpenMode.Input)

            Do Until EOF(1)

                aptsLine = LineInput(1) 'VB legge l'intera riga

                aptsLine = Trim(aptsLine)

                workString = Trim$(Mid(aptsLine, 1, 4))


                LineCount = LineCount + 1

                ' The second pass counts blank lines as well, so this guard keeps Value from going
                ' past Maximum, which would throw.
                If LineCount <= ProgressBar7.Maximum Then
                    ProgressBar7.Value = LineCount
                End If

                If Len(aptsLine) > 1 Then 'Verify if line input has a value...

                    ' Only lines whose leading code has more than two characters are counted, but
                    ' every line of more than one character is still added.
                    If Len(workString) > 2 Then

                        AptLine = AptLine + 1

                    End If

                    ' The first and last characters are dropped, for example a 6-character line
                    ' "ABCD" becomes ABCD; a 2-character line adds an empty item.
                    aptsLine = aptsLine.Substring(1, Len(aptsLine) - 2)

                    ListBox1.Items.Add(aptsLine)

                End If

            Loop


            'Close file #1.
            FileClose(1)

            ProgressBar7.Visible = False

            ' The count shows only lines whose first four trimmed characters are longer than two,
            ' so it can be smaller than the number of items in ListBox1.
            txtList1Count.Text = AptLine.ToString()

            Label4.Visible = False

            Button5.Visible = False
            Button6.Visible = False

            Button1.Text = "Edit Airport"
            EditAirport = False

            txtInputIcao.Text = ""
            txtInputAptName.Text = ""
            txtInputElevation.Text = ""
            txtInputLatitude.Text = ""
            txtInputLongitude.Text = ""

            txtInputRwyId.Text = ""
            txtInputCourse.Text = ""
            txtInputFrequency.Text = ""

            txtrwylat.Text = ""
            txtrwylon.Text = ""

            txtInputDistance.Text = ""
            txtInputDistanceKm.Text = ""

            ' After loading, the edit mode and every input field are reset before SortIcaoList is
            ' called with 0.
            SortIcaoList(0)

        ElseIf My.Computer.FileSystem.FileExists(aptsFile) = False Then

            MsgBox("File: " + aptsFile + " not found!")

        End If

    End Sub


    ''' <summary>
    ''' The input is split at its first underscore, the part before it being used for type "D" and
    ''' the part after it for "A"; it returns the first ListBox1 line longer than 60 characters that
    ''' starts with that code, or "error".
    ''' </summary>
    Function getAirportStr(ByVal deparrstr, ByVal type)

        Dim ctxt As Integer = ListBox1.Items.Count

        Dim AirStr As String = ""
        Dim deparrNotFound As Boolean = True
        Dim apt_dep_str As String = ""
        Dim IcaoStr As String = ""

        Dim pos As Integer = 0
        Dim i As Integer = 0

        Dim d_piece As String = ""
        Dim a_piece As String = ""

        Dim ICAO As String = ""

        deparrNotFound = True

        getAirportStr = ""

        IcaoStr = deparrstr

        IcaoStr = Trim(IcaoStr)

        pos = InStr(1, IcaoStr, "_", CompareMethod.Text)

        ' Example: "LIRF_LIML" gives pos 5, d_piece "LIRF" (Substring(0,4)) and a_piece "LIML"
        ' (Substring(5,4)); input without an underscore makes pos 0, and Substring then throws.
        d_piece = IcaoStr.Substring(0, pos - 1)

        a_piece = IcaoStr.Substring(pos, Len(IcaoStr) - pos)

        Select Case UCase(type)

            Case "D"

                ICAO = d_piece

            Case "A"

                ICAO = a_piece

        End Select


        If ctxt > 0 Then 'verifica ListBox1 - Controllo dell'ausilio alla ricerca

            ' Any other type leaves ICAO empty, so the search is skipped and the result is
            ' "error".
            If ICAO > "" Then

                For i = 0 To ctxt - 1

                    AirStr = ListBox1.Items.Item(i)

                    apt_dep_str = AirStr.Substring(0, 4)

                    apt_dep_str = Trim(apt_dep_str)


                    If Len(AirStr) > 60 And apt_dep_str = ICAO Then

                        getAirportStr = AirStr

                        deparrNotFound = False

                        Exit For

                    End If

                Next

            End If

        Else

            MsgBox("First Load Airports - click on [Load Apt's]")

        End If

        ' An empty ListBox1 also ends here, so the caller receives "error" after the prompt to
        ' load airports.
        If deparrNotFound = True Then

            getAirportStr = "error"

        End If

        Return getAirportStr

    End Function


    Private Sub btnClearInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearInput.Click

        Dim Msg As String = "Confirm clear. (Rwy-Id ... Frequency)"
        Dim Style As MsgBoxStyle = MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question
        Dim Title As String = "Clear Runway Input Fields."
        Dim response As MsgBoxResult

        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)

        ' Button9 is hidden before the question is asked, so it stays hidden even if the user
        ' answers No.
        Button9.Visible = False

        response = MsgBox(Msg, Style, Title)

        ' clean input fields
        If response = MsgBoxResult.Yes Then ' User chose Yes.

            ' Only runway fields are cleared; the airport fields for ICAO, name, elevation and
            ' position are kept.
            txtInputRwyId.Text = ""
            txtInputCourse.Text = ""
            txtInputFrequency.Text = ""

            txtInputDistance.Text = ""
            txtInputDistanceKm.Text = ""

            txtrwylat.Text = ""
            txtrwylon.Text = ""

        End If


    End Sub

End Class
