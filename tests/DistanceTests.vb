''' <summary>
''' Drives the form's distance functions through FormDriver. The departure/arrival button looks both
''' airports up in the loaded list. The test button measures from typed coordinates to one airport.
''' Each test checks both distance boxes or the exact message text, and "?" is expected when
''' coordinates can't be read.
''' </summary>
Public Class DistanceTests
    <Fact>
    Public Sub DistanceBetweenTwoAirportsReadsSouthernLatitudes()
        Using d As FormDriver = FormDriver.Loaded()
            d.Type("txtDepIcao", "EDDF")
            d.Type("txtArrIcao", "YSSY")
            d.Click("btnCalcDistance")
            ' YSSY sits at -33.946111, so this pair also shows that a negative latitude is read
            ' from the airport row.
            Assert.Equal("8901", d.Text("txtDistance"))
            Assert.Equal("16496", d.Text("txtDistanceKm"))
        End Using
    End Sub

    <Fact>
    Public Sub DistanceToAnUnknownAirportIsRefused()
        Using d As FormDriver = FormDriver.Loaded()
            d.Type("txtDepIcao", "EDDF")
            ' KJFK is not among the three airports of FormDriver.Apts, so the lookup fails and the
            ' distance box stays empty.
            d.Type("txtArrIcao", "KJFK")
            d.Click("btnCalcDistance")
            Assert.Equal({"Icao: KJFK not Found, could be removed."}, d.Messages)
            Assert.Equal("", d.Text("txtDistance"))
        End Using
    End Sub

    <Fact>
    Public Sub TestDistanceFromTheTypedAirportToTheDestination()
        Using d As FormDriver = FormDriver.Loaded()
            ' These are EDDF's coordinates from Apts, so the expected figures equal those of the
            ' EDDF to YSSY test above.
            d.Type("txtInputLatitude", "50.033333")
            d.Type("txtInputLongitude", "8.570556")
            d.Type("txtInputDeparture", "YSSY")
            d.Click("btnTestDistance")
            Assert.Equal("8901", d.Text("txtInputDistance"))
            Assert.Equal("16496", d.Text("txtInputDistanceKm"))
        End Using
    End Sub

    <Fact>
    Public Sub TestDistanceWithoutLatitudeGivesQuestionMarks()
        Using d As FormDriver = FormDriver.Loaded()
            d.Type("txtInputLongitude", "8.570556")
            d.Type("txtInputDeparture", "YSSY")
            d.Click("btnTestDistance")
            Assert.Equal("?", d.Text("txtInputDistance"))
            Assert.Equal("?", d.Text("txtInputDistanceKm"))
            Assert.StartsWith("Latitude / Longitude not correct.", Assert.Single(d.Messages))
            ' Click clears Messages first, so the single message here comes from the help button
            ' alone.
            d.Click("btnHelpTestDistance")
            Assert.StartsWith("(1) For distance test the Airport data fields must be completed.", Assert.Single(d.Messages))
        End Using
    End Sub

    <Fact>
    Public Sub DistancesToAnAirportLineWithoutLongitudeGiveQuestionMarks()
        ' The extra row has an elevation and a latitude but no longitude column. This driver is
        ' built directly rather than through Loaded, so btnGetApts must be clicked to read the
        ' file.
        Using d As New FormDriver(FormDriver.Apts & """KSHT  Short Line Field                                    10       40.000000""")
            d.Click("btnGetApts")
            d.Type("txtDepIcao", "EDDF")
            d.Type("txtArrIcao", "KSHT")
            d.Click("btnCalcDistance")
            Assert.Equal("?", d.Text("txtDistance"))
            Assert.Equal({"Latitude / Longitude not correct. Check Airport-Data. Could be removed."}, d.Messages)
            d.Type("txtInputLatitude", "50.033333")
            d.Type("txtInputLongitude", "8.570556")
            d.Type("txtInputDeparture", "KSHT")
            d.Click("btnTestDistance")
            Assert.Equal("?", d.Text("txtInputDistance"))
            Assert.StartsWith("Latitude / Longitude not correct.", Assert.Single(d.Messages))
        End Using
    End Sub
End Class
