''' <summary>
''' Drives Form1 through FormDriver, which starts it with an apts file and a simulator file, clicks
''' controls, answers the dialogs with the given results, and exposes list items, field text, shown
''' messages and files. Each test checks what one user action leaves in the lists, fields, messages
''' or files. Several tests depend on the order of earlier steps, such as a delete before a reload
''' or a write before a swap.
''' </summary>
Public Class AirportFileTests
    <Fact>
    Public Sub CopyLabelsTakeTheLiveValues()
        Using d As New FormDriver(FormDriver.Apts, FormDriver.Sim)
            ' The live fields fill only when a 200 ms timer tick runs Process, so the pump comes
            ' before any label click.
            d.Pump(500)
            For Each label In {"lblElevation", "lblAirportLat", "lblAirportLon", "lblRwyCourse", "lblRwyLat", "lblRwyLon"}
                d.Click(label)
            Next
            ' Elevation is copied from the ground height in feet, not the altitude; 100 m of
            ' ground would give 328.084, stored in a Short as 328.
            Assert.Equal("328", d.Text("txtInputElevation"))
            ' Six decimals come from the "f6" format, and the dot holds in any culture because
            ' commas are replaced; 22.5 is a raw latitude of a quarter of the 90-degree value.
            Assert.Equal("22.500000", d.Text("txtInputLatitude"))
            Assert.Equal("-11.250000", d.Text("txtInputLongitude"))
            ' The course is the compass text, already rounded to whole degrees and kept above 0
            ' and up to 360.
            Assert.Equal("124", d.Text("txtInputCourse"))
            Assert.Equal("22.500000", d.Text("txtrwylat"))
            Assert.Equal("-11.250000", d.Text("txtrwylon"))
        End Using
    End Sub

    <Fact>
    Public Sub LoadFillsTheListsAndCountsTheAirports()
        Using d As FormDriver = FormDriver.Loaded()
            Assert.Equal(FormDriver.AptsRows, d.Items("ListBox1"))
            ' Only rows whose first four characters trim to more than two characters are counted,
            ' so this can be smaller than the number of rows.
            Assert.Equal("3", d.Text("txtList1Count"))
            Assert.Equal({"EDDF", "LIRF", "YSSY"}, d.Items("IcaoListBox"))
        End Using
    End Sub

    <Fact>
    Public Sub LoadWithoutTheFileSaysSo()
        Using d As New FormDriver(Nothing)
            d.Click("btnGetApts")
            Assert.EndsWith("apts.txt not found!", Assert.Single(d.Messages))
            Assert.Empty(d.Items("ListBox1"))
        End Using
    End Sub

    <Fact>
    Public Sub SecondLoadAsksAndNoKeepsTheLists()
        Using d As FormDriver = FormDriver.Loaded()
            ' Deleting a row first leaves changed data behind, so the reload must ask before it
            ' overwrites anything.
            d.ClickRow("ListBox1", 2, DialogResult.Yes)
            d.Click("btnGetApts", DialogResult.No)
            Assert.Contains("You overwrite any changed data!", Assert.Single(d.Messages))
            Assert.Equal("EDDF  ????", d.Items("ListBox1")(2))
            Assert.Equal(1, d.Items("ListBox2").Length)
            ' The count is unchanged because a declined reload reads nothing.
            Assert.Equal("2", d.Text("txtList1Count"))
        End Using
    End Sub

    <Fact>
    Public Sub SearchSelectsTheAirportsRow()
        Using d As FormDriver = FormDriver.Loaded()
            d.Type("TextBox2", "EDDF")
            d.Click("Button8")
            Assert.Equal(2, d.Find(Of ListBox)("ListBox1").SelectedIndex)
            d.Type("TextBox2", "KJFK")
            d.Click("Button8")
            Assert.Equal({"Airport: KJFK not found"}, d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteMarksTheRowAndReInsertRestoresIt()
        Using d As FormDriver = FormDriver.Loaded()
            Dim eddf As String = d.Items("ListBox1")(2)
            d.ClickRow("ListBox1", 2, DialogResult.Yes)
            Assert.Equal("EDDF  ????", d.Items("ListBox1")(2))
            Assert.Equal({eddf}, d.Items("ListBox2"))
            Assert.Equal({"LIRF", "YSSY"}, d.Items("IcaoListBox"))
            Assert.Equal("2", d.Text("txtList1Count"))

            d.ClickRow("ListBox2", 0, DialogResult.Yes)
            Assert.Equal(eddf, d.Items("ListBox1")(2))
            Assert.Empty(d.Items("ListBox2"))
            Assert.Equal({"EDDF", "LIRF", "YSSY"}, d.Items("IcaoListBox"))
            Assert.Equal("3", d.Text("txtList1Count"))
        End Using
    End Sub

    <Fact>
    Public Sub NewAptsFileHoldsTheLiveAirportsInIcaoOrder()
        Using d As FormDriver = FormDriver.Loaded()
            d.ClickRow("ListBox1", 5, DialogResult.Yes)
            d.Click("Button2", DialogResult.Yes, DialogResult.Yes)
            Dim lines As String() = FormDriver.Apts.Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal({lines(2), lines(3), lines(4), lines(0), lines(1)}, File.ReadAllLines(d.FilePath("New_apts.txt")))
            ' Button9 offers to swap the new file in, which the next test exercises.
            Assert.True(d.Find(Of Button)("Button9").Visible)

            ' With every airport deleted the ICAO list is empty: nothing is written and no swap offered.
            d.ClickRow("ListBox1", 2, DialogResult.Yes)
            d.ClickRow("ListBox1", 0, DialogResult.Yes)
            d.Click("Button2", DialogResult.Yes, DialogResult.Yes)
            Assert.Equal({"First Load Airports - click on [Load Apt's]"}, d.Messages.Skip(2))
            ' The file from the first write still has all five lines, because nothing was written
            ' over it.
            Assert.Equal(5, File.ReadAllLines(d.FilePath("New_apts.txt")).Length)
            Assert.False(d.Find(Of Button)("Button9").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ReplaceSwapsNewAptsIn()
        Using d As New FormDriver(FormDriver.Apts)
            File.WriteAllText(d.FilePath("New_apts.txt"), """EDDF  new""")
            d.Click("Button9")
            Assert.Equal({"New apts.txt File created."}, d.Messages)
            Assert.Equal("""EDDF  new""", File.ReadAllText(d.FilePath("apts.txt")))
            ' The swap moves New_apts.txt onto apts.txt, so a second click finds no file to swap.
            Assert.False(File.Exists(d.FilePath("New_apts.txt")))
            d.Click("Button9")
            Assert.StartsWith("No previous New_apts.txt File found!", Assert.Single(d.Messages))
        End Using
    End Sub
End Class
