Public Class StartTests
    ' Raw values: true heading 90 degrees, gyro drift 45, magnetic variation 11.25; 1000 m MSL;
    ' ground 100 m; latitude 22.5; longitude -11.25; FSX.
    Private Const Sim As String = "0580 1073741824" & vbLf & "0C3E 8192" & vbLf & "02A0 2048" & vbLf &
        "0570 4294967296000" & vbLf & "0B4C 100" & vbLf & "0560 10739297288192000" & vbLf &
        "0568 -576460752303423488" & vbLf & "3308 8" & vbLf

    <Fact>
    Public Sub WindowOpensWithTheSimulatorRunning()
        Using d As New FormDriver(Nothing, Sim)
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
        Using d As New FormDriver(Nothing, Sim)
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
        Using d As New FormDriver(Nothing, Sim)
            d.Pump(300)
            File.Delete(d.FilePath("fsuipc-sim.txt"))
            d.Pump(500)
            Assert.Equal({"The connection to Flight Sim has been lost."}, d.Messages)
            Assert.False(d.Timer1.Enabled)
        End Using
    End Sub
End Class
