''' <summary>
''' Works the airport editor as a user would. The editor list ListBox3 holds one airport line
''' followed by its runway lines. The copy buttons build those lines from the input fields. Add/Save
''' appends them to the Airport List ListBox1. Edit mode moves an existing airport from ListBox1
''' into the editor, where rows can be clicked back into the fields, reordered and rebuilt. The
''' tests check the exact fixed-column line text, the message texts, and which refusals leave both
''' lists unchanged.
''' </summary>
Public Class EditorTests
    ''' <summary>
    ''' Expected editor line for the KJFK fields that TypeKjfk fills in, padded to the same columns
    ''' as the rows of FormDriver.Apts.
    ''' </summary>
    Private Const Kjfk As String = "KJFK  JOHN F KENNEDY                                    13       40.639751          -73.778925"
    ''' <summary>
    ''' A runway line with coordinates, built from the txtrwylat and txtrwylon fields.
    ''' </summary>
    Private Const Rwy04L As String = "      04L                 044          110.90                    40.625000          -73.770000"
    ''' <summary>
    ''' A runway with an empty frequency shows "---", and with no coordinates typed both coordinate
    ''' columns are blank.
    ''' </summary>
    Private Const Rwy22R As String = "      22R                 224             ---                                                 "

    Private Shared Sub TypeKjfk(ByVal d As FormDriver)
        d.Type("txtInputIcao", "KJFK")
        d.Type("txtInputAptName", "JOHN F KENNEDY")
        d.Type("txtInputElevation", "13")
        d.Type("txtInputLatitude", "40.639751")
        d.Type("txtInputLongitude", "-73.778925")
        TypeRunway(d, "04L", "044", "110.90")
        d.Type("txtrwylat", "40.625000")
        d.Type("txtrwylon", "-73.770000")
    End Sub

    Private Shared Sub TypeRunway(ByVal d As FormDriver, ByVal id As String, ByVal course As String, ByVal frequency As String)
        d.Type("txtInputRwyId", id)
        d.Type("txtInputCourse", course)
        d.Type("txtInputFrequency", frequency)
    End Sub

    ''' <summary>Loads the airports, enters edit mode and picks EDDF, as a user would.</summary>
    Private Shared Function EditingEddf() As FormDriver
        ' Rows 0 to 1 of Apts are YSSY and its runway, so row 2 of ListBox1 is the EDDF airport
        ' line.
        Dim d As FormDriver = FormDriver.Loaded()
        ' The queued Yes answers the first box, the edit question. The "Select 1 Airport" notice
        ' that follows falls back to OK.
        d.Click("Button1", DialogResult.Yes)
        Assert.Equal({"Open Edit Airport procedure ? ", "Select 1 Airport / Icao."}, d.Messages)
        d.ClickRow("ListBox1", 2, DialogResult.Yes)
        Return d
    End Function

    <Fact>
    Public Sub CopyToEditorBuildsTheAirportAndRunwayLines()
        Using d As FormDriver = FormDriver.Loaded()
            TypeKjfk(d)
            ' The first copy writes two lines: the airport line and runway 04L.
            d.Click("btnCopyInputIntoList")
            Assert.Empty(d.Messages)
            ' The ICAO is still typed, so the second copy adds only a runway line. Rwy22R's blank
            ' coordinate columns show that the first copy also emptied the runway coordinate
            ' fields.
            TypeRunway(d, "22R", "224", "")
            d.Click("btnCopyInputIntoList")
            Assert.Equal({Kjfk, Rwy04L, Rwy22R}, d.Items("ListBox3"))
            Assert.Equal("", d.Text("txtInputRwyId"))
            ' The airport fields survive a copy; only the runway fields are cleared.
            Assert.Equal("KJFK", d.Text("txtInputIcao"))
        End Using
    End Sub

    <Fact>
    Public Sub CopyToEditorRefusesBadInput()
        Using d As FormDriver = FormDriver.Loaded()
            ' Each case retypes all of KJFK first, so only the one field changed afterwards is
            ' wrong.
            TypeKjfk(d)
            ' Only four decimals; six are required.
            d.Type("txtInputLatitude", "40.6397")
            d.Click("btnCopyInputIntoList")
            Assert.Equal({"Latitude 40.6397  wrong (requested 6 decimals)" & vbCrLf & vbCrLf & "(example: 46.993200 or -110.234000)"}, d.Messages)

            TypeKjfk(d)
            ' A single digit is refused; runway ids need two digits.
            d.Type("txtInputRwyId", "4")
            d.Click("btnCopyInputIntoList")
            Assert.Equal({"Rwy ID 4  wrong (example: 09 or 09R or 35L or 35)"}, d.Messages)

            TypeKjfk(d)
            ' EDDF is already in the loaded Airport List.
            d.Type("txtInputIcao", "EDDF")
            d.Click("btnCopyInputIntoList")
            Assert.StartsWith("Airport: EDDF  already existing", Assert.Single(d.Messages))
            ' None of the three refused copies left a line in the editor.
            Assert.Empty(d.Items("ListBox3"))
        End Using
    End Sub

    <Fact>
    Public Sub CopyToEditorIsOffWhileEditing()
        Using d As FormDriver = EditingEddf()
            TypeKjfk(d)
            d.Click("btnCopyInputIntoList")
            Assert.StartsWith("While Editing this function is 'OFF'.", Assert.Single(d.Messages))
            ' The three EDDF lines from edit mode are still there, with nothing added.
            Assert.Equal(3, d.Items("ListBox3").Length)
        End Using
    End Sub

    <Fact>
    Public Sub AddSaveAppendsTheEditorLines()
        Using d As FormDriver = FormDriver.Loaded()
            TypeKjfk(d)
            d.Click("btnCopyInputIntoList")
            d.Click("btnAddInputToAirportFile", DialogResult.Yes)
            Assert.Equal({"Confirm add/save this Airport ?", "Airport: KJFK Added/Saved to Airport List."}, d.Messages)
            ' Apts has seven rows, so the new airport and runway lines follow them at the end.
            Assert.Equal({Kjfk, Rwy04L}, d.Items("ListBox1").Skip(7))
            ' The ICAO list comes out sorted, although the file holds YSSY before EDDF and LIRF.
            Assert.Equal({"EDDF", "KJFK", "LIRF", "YSSY"}, d.Items("IcaoListBox"))
            Assert.Equal("4", d.Text("txtList1Count"))
            Assert.Empty(d.Items("ListBox3"))
        End Using
    End Sub

    <Fact>
    Public Sub AddSaveRefusals()
        Using d As FormDriver = FormDriver.Loaded()
            ' No answer is queued, so this refusal needs no confirmation.
            d.Click("btnAddInputToAirportFile")
            Assert.Equal({"No Airport Data found in ListBox."}, d.Messages)

            TypeKjfk(d)
            d.Click("btnCopyInputIntoList")
            ' Course is refilled after the copy had cleared it.
            d.Type("txtInputCourse", "090")
            d.Click("btnAddInputToAirportFile")
            Assert.StartsWith("Runway Data Fields not cleared!", Assert.Single(d.Messages))

            d.Type("txtInputCourse", "")
            ' The editor lines still name KJFK, yet the refusal below names LIRF, so the duplicate
            ' check reads the ICAO field.
            d.Type("txtInputIcao", "LIRF")
            d.Click("btnAddInputToAirportFile", DialogResult.Yes)
            Assert.Equal("Apt: LIRF already existing!", d.Messages.Last())
            ' After both refusals, the Airport List still holds only the seven Apts rows and the
            ' editor still holds its two lines.
            Assert.Equal(7, d.Items("ListBox1").Length)
            Assert.Equal(2, d.Items("ListBox3").Length)
        End Using
    End Sub

    <Fact>
    Public Sub ClearButtonsEmptyAfterYesOnly()
        Using d As FormDriver = FormDriver.Loaded()
            TypeKjfk(d)
            d.Click("btnCopyInputIntoList")
            TypeRunway(d, "22R", "224", "")
            ' With No, the fields are left as typed.
            d.Click("btnClearInput", DialogResult.No)
            Assert.Equal("22R", d.Text("txtInputRwyId"))
            d.Click("btnClearInput", DialogResult.Yes)
            Assert.Equal("", d.Text("txtInputRwyId"))
            Assert.Equal("", d.Text("txtInputCourse"))
            ' Clearing the input with Yes empties the runway fields but keeps the ICAO.
            Assert.Equal("KJFK", d.Text("txtInputIcao"))

            d.Click("btnClearListBox3", DialogResult.No)
            Assert.Equal(2, d.Items("ListBox3").Length)
            d.Click("btnClearListBox3", DialogResult.Yes)
            Assert.Empty(d.Items("ListBox3"))
            ' With the list empty, only a notice appears; no confirmation is asked.
            d.Click("btnClearListBox3")
            Assert.Equal({"Airport Editor-List is empty"}, d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub EditAirportTakesItIntoTheEditorAndExitClears()
        Using d As FormDriver = EditingEddf()
            ' The editor receives Apts rows 2 to 4: EDDF and its runways 07C and 25C.
            Assert.Equal(FormDriver.AptsRows.Skip(2).Take(3), d.Items("ListBox3"))
            ' While EDDF is being edited, its row in the Airport List is replaced by this marker
            ' and the original line is kept in ListBox2.
            Assert.Equal("EDDF  ????", d.Items("ListBox1")(2))
            Assert.Equal({FormDriver.AptsRows(2)}, d.Items("ListBox2"))
            ' The count drops from 3 to 2 during the edit.
            Assert.Equal("2", d.Text("txtList1Count"))

            d.MouseUp("ListBox3", 0, MouseButtons.Left)
            ' Pressing the edit button again ends edit mode, answered with OK. The button text
            ' returns and both the fields and the editor list are emptied.
            d.Click("Button1")
            Assert.Equal("Edit Airport", d.Text("Button1"))
            Assert.Equal("", d.Text("txtInputIcao"))
            Assert.Empty(d.Items("ListBox3"))
        End Using
    End Sub

    <Fact>
    Public Sub EditorListClicksFillTheFields()
        Using d As FormDriver = EditingEddf()
            Dim rows As String() = d.Items("ListBox3")
            d.MouseUp("ListBox3", 0, MouseButtons.Left)
            Assert.Equal({"EDDF", "Frankfurt Main", "364", "50.033333", "8.570556"},
                         {d.Text("txtInputIcao"), d.Text("txtInputAptName"), d.Text("txtInputElevation"), d.Text("txtInputLatitude"), d.Text("txtInputLongitude")})
            ' A left click on a runway row moves it into the runway fields and removes it from the
            ' list. Here rows(1), 07C, leaves and rows(0) and rows(2) remain.
            d.MouseUp("ListBox3", 1, MouseButtons.Left)
            Assert.Equal({"07C", "069", "111.15"}, {d.Text("txtInputRwyId"), d.Text("txtInputCourse"), d.Text("txtInputFrequency")})
            Assert.Equal({rows(0), rows(2)}, d.Items("ListBox3"))

            ' The runway fields are still filled, so taking a second row is refused and the list
            ' keeps its two lines.
            d.MouseUp("ListBox3", 1, MouseButtons.Left)
            Assert.StartsWith("Runway Data Fields not cleared!", Assert.Single(d.Messages))
            Assert.Equal(2, d.Items("ListBox3").Length)
            d.Click("Button7")
            Assert.StartsWith("Editor Click procedure.", Assert.Single(d.Messages))
        End Using
    End Sub

    <Fact>
    Public Sub RunwayUpAndDownNeverMoveTheAirportRow()
        Using d As FormDriver = EditingEddf()
            Dim rows As String() = d.Items("ListBox3")
            ' A right click selects the row for moving; row 2 is runway 25C.
            d.MouseUp("ListBox3", 2, MouseButtons.Right)
            d.Click("Button3")
            Assert.Equal({rows(0), rows(2), rows(1)}, d.Items("ListBox3"))
            ' 25C is now at row 1, directly under the airport line, so moving it up again changes
            ' nothing.
            d.Click("Button3")
            Assert.Equal({rows(0), rows(2), rows(1)}, d.Items("ListBox3"))
            d.Click("Button4")
            Assert.Equal(rows, d.Items("ListBox3"))
            d.MouseUp("ListBox3", 0, MouseButtons.Right)
            ' The airport row is selected, and moving it down also changes nothing.
            d.Click("Button4")
            Assert.Equal(rows, d.Items("ListBox3"))
        End Using
    End Sub

    <Fact>
    Public Sub CopyButtonsRebuildTheAirportRecordAndAddRunways()
        Using d As FormDriver = EditingEddf()
            Dim rows As String() = d.Items("ListBox3")
            d.MouseUp("ListBox3", 0, MouseButtons.Left)
            d.Type("txtInputAptName", "FRANKFURT")
            ' Button5 rebuilds row 0 from the fields, padding the shorter name to the same
            ' columns. It then empties the fields.
            d.Click("Button5")
            Assert.Equal("EDDF  FRANKFURT                                        364       50.033333            8.570556", d.Items("ListBox3")(0))
            Assert.Equal("", d.Text("txtInputIcao"))

            d.Type("txtInputIcao", "EDDF")
            d.Type("txtInputAptName", "FRANKFURT")
            d.Type("txtInputElevation", "364")
            ' Two decimals are refused by Button5 with the same message as the copy button.
            d.Type("txtInputLatitude", "50.03")
            d.Type("txtInputLongitude", "8.570556")
            d.Click("Button5")
            Assert.Equal({"Latitude 50.03  wrong (requested 6 decimals)" & vbCrLf & vbCrLf & "(example: 46.993200 or -110.234000)"}, d.Messages)

            TypeRunway(d, "22R", "224", "")
            ' Button6 appends a runway line in the same layout as Rwy22R.
            d.Click("Button6")
            Assert.Equal(Rwy22R, d.Items("ListBox3").Last())
            TypeRunway(d, "22R", "22", "")
            d.Click("Button6")
            Assert.Equal({"Rwy Course 22  wrong (example: 360 or 001 or 035 or 250)"}, d.Messages)
            ' That makes three EDDF lines plus the one added 22R; the two-digit course "22" was
            ' refused.
            Assert.Equal(4, d.Items("ListBox3").Length)
        End Using
    End Sub
End Class
