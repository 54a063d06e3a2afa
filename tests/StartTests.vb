''' <summary>
''' Starts the form with or without a simulated simulator file and checks its startup state. With
''' fsuipc-sim.txt present, Timer1 runs and fills the live panel from the raw values in
''' FormDriver.Sim. Without the file, or once it is deleted, a single message appears and Timer1
''' stops.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub WindowOpensWithTheSimulatorRunning()
        ' Nothing means no apts.txt is written, and startup still shows no message.
        Using d As New FormDriver(Nothing, FormDriver.Sim)
            Assert.True(d.Form.Visible)
            Assert.Empty(d.Messages)
            Assert.True(d.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutSimulatorTheErrorIsShownAndTheEditorStillWorks()
        Using d As New FormDriver(FormDriver.Apts)
            Assert.Contains("fsuipc-sim.txt", Assert.Single(d.Messages))
            Assert.False(d.Timer1.Enabled)
            d.Click("btnGetApts")
            Assert.Equal("3", d.Text("txtList1Count"))
        End Using
    End Sub

    <Fact>
    Public Sub LivePanelShowsTheConvertedValues()
        Using d As New FormDriver(Nothing, FormDriver.Sim)
            ' The wait gives Timer1 time to tick. The raw 1000 m MSL from the Sim comment appears
            ' as 3281, its value in feet.
            d.Pump(500)
            Assert.Equal("FSX", d.Text("lblFsVersion"))
            Assert.Equal("124", d.Text("txtCompass"))
            Assert.Equal("3281", d.Text("txtAlt"))
            Assert.Equal("328", d.Text("txtAgl"))
            Assert.Equal("22.500000", d.Text("txtlatitude"))
            Assert.Equal("-11.250000", d.Text("txtlongitude"))
        End Using
    End Sub

    <Fact>
    Public Sub LostConnectionStopsTheTimer()
        Using d As New FormDriver(Nothing, FormDriver.Sim)
            d.Pump(300)
            ' The file is deleted after the timer has already read it once.
            File.Delete(d.FilePath("fsuipc-sim.txt"))
            d.Pump(500)
            Assert.Equal({"The connection to Flight Sim has been lost."}, d.Messages)
            Assert.False(d.Timer1.Enabled)
        End Using
    End Sub
End Class
