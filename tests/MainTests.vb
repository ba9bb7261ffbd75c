''' <summary>
''' Checks the main window: the system and ship lists filled from the data files, the coordinate
''' boxes, the ship's speed and price, and the figures that Calcul shows. Most tests begin with
''' Start, which writes the default system and ship files, then drive the controls directly or
''' through Calcul and Type, which focus a box, set its text and leave it so that its check runs.
''' The expected numbers follow from the Helpers data: Alpha is at 10,10,10 and Beta at 13,14,10,
''' five AL apart, and the ship Lent has speed 1 and price 50.
''' </summary>
Public Class MainTests
    <Fact>
    Public Sub StartFillsTheListsAndAMissingFileDisablesThem()
        ' The program's start names its main form.
        Dim program = GetType(MyAstrogator.Main).Assembly.GetType("My.MyApplication")
        ' My.MyApplication's constructor is not public, so CreateInstance is asked to accept a
        ' non-public one.
        Dim instance = Activator.CreateInstance(program, True)
        Dim hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        ' OnCreateMainForm is protected; invoking it sets MainForm without running the
        ' application's message loop.
        program.GetMethod("OnCreateMainForm", hidden).Invoke(instance, Nothing)
        DataFile("default.data", Systems)
        DataFile("vaisseaux.data", Ships)
        Using main As MyAstrogator.Main = program.GetProperty("MainForm", hidden).GetValue(instance)
            main.Show()
            ' The heading line "<Nord>" is listed as a system like the others.
            Assert.Equal({"<Nord>", "Alpha", "Beta", "Gamma", "Delta"}, main.DepartCombo.Items.Cast(Of String))
            Assert.Equal(5, main.ArriveeCombo.Items.Count)
            ' Ships are listed by name even when their numbers are missing or not numbers.
            Assert.Equal({"Lent", "Frégate+", "Nom seul", "Bizarre"}, main.StarshipList.Items.Cast(Of String))
            Assert.True(main.StarshipPanel.Enabled)
        End Using
        ' Passing Nothing deletes both files.
        Using main = Start(Nothing, Nothing)
            Assert.False(main.DepartCombo.Enabled)
            Assert.False(main.ArriveeCombo.Enabled)
            Assert.False(main.StarshipPanel.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingASystemFillsItsCoordinatesAndAHeadingLeavesThem()
        Using main = Start()
            ' Index 1 is Alpha and index 2 is Beta, whose coordinates fill the departure and
            ' arrival boxes.
            main.DepartCombo.SelectedIndex = 1
            main.ArriveeCombo.SelectedIndex = 2
            Assert.Equal({"10", "10", "10", "13", "14", "10"},
                         {main.Longitude1.Text, main.Latitude1.Text, main.Hauteur1.Text, main.Longitude2.Text, main.Latitude2.Text, main.Hauteur2.Text})
            ' Choosing the heading "<Nord>" keeps the previous departure coordinates.
            main.DepartCombo.SelectedIndex = 0
            Assert.Equal("10", main.Longitude1.Text)
            ' A line short of fields is padded with 0, and a 0 coordinate is cleared.
            main.ArriveeCombo.SelectedIndex = 4
            Assert.Equal({"10", "10", ""}, {main.Longitude2.Text, main.Latitude2.Text, main.Hauteur2.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TypedCoordinatesOutsideTheirBoundsAreCleared()
        Using main = Start()
            ' Upper bounds are inclusive: 100000 and 10000 stay, while 100001, 10001 and the zero
            ' latitude are cleared.
            Calcul(main, "100000,1,10000", "100001,0,10001")
            Assert.Equal({"100000", "1", "10000", "", "", ""},
                         {main.Longitude1.Text, main.Latitude1.Text, main.Hauteur1.Text, main.Longitude2.Text, main.Latitude2.Text, main.Hauteur2.Text})
            Type(main, main.Latitude2, "abc")
            Assert.Equal("", main.Latitude2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAShipSetsItsSpeedAndPrice()
        Using main = Start()
            ' Index 1 is "Frégate+,3000,7".
            main.StarshipList.SelectedIndex = 1
            Assert.Equal(3000D, main.VTL.Value)
            Assert.Equal("7", main.Cost.Text)
            ' A bare name gives 0 and 0; a field that is not a number gives speed 10, price 0.
            main.StarshipList.SelectedIndex = 2
            Assert.Equal({0D, 0D}, {main.VTL.Value, CDec(main.Cost.Text)})
            main.StarshipList.SelectedIndex = 3
            Assert.Equal({10D, 0D}, {main.VTL.Value, CDec(main.Cost.Text)})
            ' A price with a fractional part is cleared.
            Type(main, main.Cost, "12.5")
            Assert.Equal("", main.Cost.Text)
            Type(main, main.Cost, "1234")
            ' A whole price is regrouped with the current culture's separators.
            Assert.Equal(1234.ToString("##,##0"), main.Cost.Text)
            ' The grouped number is read back when the box is left again, and an empty box can be left.
            Type(main, main.Cost, main.Cost.Text)
            Assert.Equal(1234.ToString("##,##0"), main.Cost.Text)
            Type(main, main.Cost, "")
            ' Leaving the empty box succeeds, so the focus reaches CalculBt.
            Assert.Same(main.CalculBt, main.ActiveControl)
        End Using
    End Sub

    <Fact>
    Public Sub CalculShowsDistanceDurationAntimatterAndCost()
        Using main = Start()
            main.DepartCombo.SelectedIndex = 1
            main.ArriveeCombo.SelectedIndex = 2
            main.StarshipList.SelectedIndex = 0
            main.CalculBt.PerformClick()
            ' Lent is chosen, so the speed is 1: the 5 AL from Alpha to Beta take 5 hours, and 300
            ' kg, 4000 credits and a 40m fill are 60 kg, 800 credits and 8 minutes per hour.
            Assert.Equal(5.ToString("###,##0.000") & " AL", main.DistanceLbl.Text)
            Assert.Equal("5 heures", main.DureeLbl.Text)
            Assert.Equal("- Poids : 300 kgs" & vbCrLf & "- Prix : " & 4000.ToString("#,###,##0") & " crédits" & vbCrLf & "- Plein : 40m", main.AmatLbl.Text)
            ' 250 credits is 5 times Lent's price of 50.
            Assert.Equal("250 crédits", main.CoutLbl.Text)
            Assert.True(main.TravelBt.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DurationTakesTheLargestUnits()
        Using main = Start()
            ' Duration is distance over speed in hours: 1 AL at 3000 is 1.2 s, 5 AL at 60 is 5
            ' minutes, 1 AL at 7 is 8 min 34 s, 100 AL at 1 is 4 days 4 hours, and 9000 hours are
            ' 365 days plus 10.
            Dim cases = {({"3000", "1,1,1", "2,1,1"}, "1 secondes"),
                         ({"60", "1,1,1", "4,5,1"}, "5 minutes"),
                         ({"7", "1,1,1", "2,1,1"}, "8 minutes, 34 secondes"),
                         ({"1", "1,1,1", "101,1,1"}, "4 jours, 4 heures"),
                         ({"1", "1,1,1", "9001,1,1"}, "1 an, 10 jours")}
            For Each c In cases
                main.VTL.Value = c.Item1(0)
                Calcul(main, c.Item1(1), c.Item1(2))
                Assert.Equal(c.Item2, main.DureeLbl.Text)
            Next
            ' Above 60 minutes the fill time is split into hours and minutes: 100 hours take 6000 kg.
            Calcul(main, "1,1,1", "101,1,1")
            Assert.Equal("- Poids : " & 6000.ToString("###,##0") & " kgs" & vbCrLf & "- Prix : " & 80000.ToString("#,###,##0") & " crédits" & vbCrLf & "- Plein : 13h 20m", main.AmatLbl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UnknownRouteLengthensTheTimeAndDetourTheDistance()
        Using main = Start()
            main.VTL.Value = 10
            ' At speed 10, 100 AL take 10 hours; the unknown route multiplies this by 1.2 to give
            ' 12 hours and leaves the distance unchanged.
            main.UnknownRoute.Checked = True
            Calcul(main, "1,1,1", "101,1,1")
            Assert.Equal("12 heures", main.DureeLbl.Text)
            Assert.Equal(100.ToString("###,##0.000") & " AL", main.DistanceLbl.Text)
            ' The unknown-route factor is ignored at the top speed.
            main.VTL.Value = 3000
            Calcul(main, "1,1,1", "3001,1,1")
            Assert.Equal("1 heure", main.DureeLbl.Text)
            main.UnknownRoute.Checked = False
            main.Curve.Checked = True
            ' The curve coefficient of 1.5 turns 100 AL into 150 AL, and so 15 hours at speed 10.
            main.CurveCoeff.Value = 1.5D
            main.VTL.Value = 10
            Calcul(main, "1,1,1", "101,1,1")
            Assert.Equal(150.ToString("###,##0.000") & " AL", main.DistanceLbl.Text)
            Assert.Equal("15 heures", main.DureeLbl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyBoxComputesNothingAndDisablesVoyage()
        Using main = Start()
            main.VTL.Value = 10
            Calcul(main, "1,1,1", "101,1,1")
            Assert.True(main.TravelBt.Enabled)
            ' Hauteur2 is left empty, so nothing is computed and the label keeps the previous
            ' run's 10 hours.
            Calcul(main, "1,1,1", "2,1,")
            Assert.False(main.TravelBt.Enabled)
            Assert.Equal("10 heures", main.DureeLbl.Text)
            ' Without a speed there is no travel log either.
            Calcul(main, "1,1,1", "101,1,1")
            main.VTL.Value = 0
            Calcul(main, "1,1,1", "101,1,1")
            Assert.False(main.TravelBt.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CostComesFromTheChosenShipsPrice()
        Using main = Start()
            main.VTL.Value = 10
            Calcul(main, "1,1,1", "101,1,1")
            ' No ship is chosen yet, so no cost is shown.
            Assert.Equal("", main.CoutLbl.Text)
            main.StarshipList.SelectedIndex = 0
            main.CalculBt.PerformClick()
            Assert.Equal(5000.ToString("###,###,##0") & " crédits", main.CoutLbl.Text)
            ' "Nom seul" sets the speed to 0; the speed is then set to 1 so that Calcul runs, and
            ' a price of 0 leaves the cost empty.
            main.StarshipList.SelectedIndex = 2
            main.VTL.Value = 1
            main.CalculBt.PerformClick()
            Assert.Equal("", main.CoutLbl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OuvrirLoadsAnotherDirectoryFile()
        ' The lists that a missing file disabled take the loaded file.
        Using main = Start(Nothing)
            ' Queued first, it types the file name into the dialog that LoadMenuItem opens.
            Press("Open", DataFile("autre.data", "Sirius,5,6,7"))
            main.LoadMenuItem.PerformClick()
            Assert.True(main.DepartCombo.Enabled And main.ArriveeCombo.Enabled)
            Assert.Equal({"Sirius"}, main.DepartCombo.Items.Cast(Of String))
            Assert.Equal({"Sirius"}, main.ArriveeCombo.Items.Cast(Of String))
            main.ArriveeCombo.SelectedIndex = 0
            ' Arrival Sirius gives its third coordinate, 7, to Hauteur2.
            Assert.Equal("7", main.Hauteur2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EarlierMainReadsShipsAsWrittenAndOuvrirEnablesTheLists()
        DataFile("vaisseaux.data", Ships)
        Using main = Shown(New WindowsApplication1.Main())
            ' The accented, plus-signed name is read unchanged from the ships file.
            Assert.Equal("Frégate+", main.StarshipList.Items(1))
            ' The system lists stay disabled until a file is loaded through Ouvrir.
            Assert.False(main.DepartCombo.Enabled)
            Press("Open", DataFile("autre.data", "Sirius,5,6,7"))
            main.LoadMenuItem.PerformClick()
            Assert.True(main.DepartCombo.Enabled And main.ArriveeCombo.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub QuitterEndsTheProgram()
        ' As in the program, the main window runs its own message loop, which the end stops.
        Dim main As MyAstrogator.Main = Nothing
        ' The form is created on this thread so that Application.Run gives it the message loop
        ' that Quitter ends.
        Dim program As New Threading.Thread(Sub()
                                                main = Start()
                                                ' Clicks Quitter once, 50 ms after the loop starts.
                                                Dim timer As New Timer With {.Interval = 50, .Enabled = True}
                                                AddHandler timer.Tick, Sub()
                                                                           timer.Stop()
                                                                           main.QuitMenuItem.PerformClick()
                                                                       End Sub
                                                Application.Run(main)
                                            End Sub)
        program.Start()
        ' Fails rather than hangs if the loop has not ended within ten seconds.
        Assert.True(program.Join(10000))
        Assert.True(main.IsDisposed)
    End Sub
End Class
