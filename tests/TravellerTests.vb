''' <summary>
''' Checks the travel log that the Voyage button opens after a Calcul. Voyage sets the main window
''' to go from Alpha to Gamma at speed 7, queues a handler that copies the log's rows and closes it,
''' then clicks the button, which returns once the log is closed. The tests relate each row's hour
''' to its EAL and check where the Points de Vérité fall.
''' </summary>
Public Class TravellerTests
    ''' <summary>Asks for Voyage from Alpha to Gamma (990 AL at 7 EAL/h) and returns the log's rows.</summary>
    Private Function Voyage(unknownRoute As Boolean, ByRef traveller As MyAstrogator.Traveller) As String()()
        Dim rows As String()() = Nothing
        Dim shown As MyAstrogator.Traveller = Nothing
        Using main = Start()
            main.DepartCombo.SelectedIndex = 1
            ' Index 3 is Gamma at 1000,10,10, 990 AL from Alpha.
            main.ArriveeCombo.SelectedIndex = 3
            main.VTL.Value = 7
            main.UnknownRoute.Checked = unknownRoute
            main.CalculBt.PerformClick()
            WhenShown(Function(f) TypeOf f Is MyAstrogator.Traveller,
                      Sub(f)
                          shown = f
                          rows = shown.TravelView.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()).ToArray()
                          f.Close()
                      End Sub)
            ' Clicked after the handler is queued, since the log opens modally and the click
            ' returns only when the handler closes it.
            main.TravelBt.PerformClick()
        End Using
        traveller = shown
        Return rows
    End Function

    <Fact>
    Public Sub VoyageLogsEventsWithTheirHourAndTheSystemsNT()
        Dim traveller As MyAstrogator.Traveller = Nothing
        Dim rows = Voyage(False, traveller)
        Assert.NotEmpty(rows)
        For Each row In rows
            ' Every event lies strictly inside the 990 EAL trip.
            Assert.InRange(CInt(row(1)), 1, 989)
            ' The hour is 1 plus the whole hours at 7 EAL per hour: EAL 50 gives 1 + 7 = 8.
            Assert.Equal(1 + Int(CInt(row(1)) / 7), CInt(row(0)))
            Assert.NotEqual("Point de Vérité", row(2))
        Next
        ' Alpha's fifth field is 5; Gamma's line has only four fields, so its value is 0.
        Assert.Equal({5, 0}, {traveller.NTDepart, traveller.NTArrivee})
    End Sub

    <Fact>
    Public Sub AnUnknownRouteAddsPointsDeVerite()
        ' Passing Nothing discards the traveller that Voyage hands back.
        Dim rows = Voyage(True, Nothing)
        Dim points = rows.Where(Function(r) r(2) = "Point de Vérité").ToArray()
        Assert.NotEmpty(points)
        For Each row In points
            ' Points de Vérité fall only at multiples of 50 EAL.
            Assert.Equal(0, CInt(row(1)) Mod 50)
            Assert.Equal(1 + Int(CInt(row(1)) / 7), CInt(row(0)))
        Next
    End Sub

    <Fact>
    Public Sub NoPointDeVeriteLiesPastTheArrival()
        ' On a 30 EAL trip, any event comes early in the last segment, before its midpoint.
        Dim logged = 0
        ' Both logs are built fifty times, so that at least one event is logged across the runs.
        For i = 1 To 50
            Using log = Shown(New MyAstrogator.Traveller With {.RouteInconnue = True, .VTL = 7, .Distance = 30})
                Dim eals = log.TravelView.Items.Cast(Of ListViewItem).Select(Function(item) CInt(item.SubItems(1).Text))
                Assert.All(eals, Sub(eal) Assert.InRange(eal, 1, 29))
                logged += eals.Count
            End Using
            Using log = Shown(New WindowsApplication1.Traveller With {.RouteInconnue = True, .Distance = 30})
                ' Each entry of this log is text that begins with its EAL number.
                Dim eals = log.TravelBox.Items.Cast(Of String).Select(Function(item) CInt(item.Split(" "c)(0)))
                Assert.All(eals, Sub(eal) Assert.InRange(eal, 1, 29))
                logged += eals.Count
            End Using
        Next
        Assert.NotEqual(0, logged)
    End Sub
End Class
