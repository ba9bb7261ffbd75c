' Windows Forms calculator that reads a file of named systems, each with three integer
' coordinates, and a file of ships with speeds, both from the user's Documents folder, then
' computes straight-line distance and travel time between two systems. Choosing a system in either
' combo copies its coordinates into text boxes, and InputValidated parses each box into the
' matching integer field. CalculBt_Click reads only those fields, so a box and its field must stay
' in step. LoadData keeps the combo items and the Longitudes, Latitudes and Hauteurs lists
' parallel, so that one index means the same system in all of them.
Namespace WindowsApplication1
Public Class Main
    ' Values from form
    Private DataDirectory As String
    ''' <summary>
    ''' Path of the systems file currently shown, compared with the Editor's result in
    ''' EditMenuItem_Click.
    ''' </summary>
    Private DirectoryFile As String
    ''' <summary>
    ''' Written only through InputValidated; an empty box leaves the previous value here, which is
    ''' why CalculBt_Click checks the box texts first.
    ''' </summary>
    Private Longitude_1 As Integer
    Private Latitude_1 As Integer
    Private Hauteur_1 As Integer
    Private Longitude_2 As Integer
    Private Latitude_2 As Integer
    Private Hauteur_2 As Integer
    ''' <summary>
    ''' Result of the last CalculBt_Click, reused by TravelBt_Click without being recomputed.
    ''' </summary>
    Private Distance As Double
    ''' <summary>
    ''' Coordinate strings, parallel to the combo items: entry i belongs to the system shown at
    ''' index i in both combos.
    ''' </summary>
    Private Longitudes As New ArrayList
    Private Latitudes As New ArrayList
    Private Hauteurs As New ArrayList
    ''' <summary>
    ''' Speed strings, parallel to StarshipList items.
    ''' </summary>
    Private Vaisseaux As New ArrayList

    ' Load AL system + Starship's MTL.
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & Application.ProductName
        Dim Donnees As String
        Dim MonAstrogateur As IO.FileInfo
        MonAstrogateur = My.Computer.FileSystem.GetFileInfo(Application.ExecutablePath)
        ' Swaps the executable's extension for ".data", e.g. "Astro.exe" gives "Astro.data" inside
        ' the data folder.
        DirectoryFile = DataDirectory & "\" & MonAstrogateur.Name.Replace(MonAstrogateur.Extension, ".data")
        ' A missing or unreadable file disables both combos instead of raising an error.
        LoadData(DirectoryFile)

        ' Loadind Vaisseaux
        Dim VaisseauxFILE As String = DataDirectory & "\vaisseaux.data"
        Dim VaisseauxDATA As String()
        Dim Lecteur As IO.StreamReader
        Try
            ' Ships are read as UTF-8, like systems.
            Lecteur = New IO.StreamReader(VaisseauxFILE, System.Text.Encoding.UTF8)
            While Lecteur.EndOfStream = False
                ' Padding ensures a second field exists, so a line holding only a name gets speed
                ' "0"; "Ship;12" becomes "Ship;12,0" and splits into "Ship", "12", "0".
                Donnees = Lecteur.ReadLine & ",0"
                VaisseauxDATA = Donnees.Split(New Char() {","c, ";"c}, 3)
                StarshipList.Items.Add(VaisseauxDATA(0))
                Vaisseaux.Add(VaisseauxDATA(1))
            End While
            Lecteur.Close()
        Catch ex As Exception
            ' Any read error disables ship choice; ships added before the error stay in the list.
            StarshipPanel.Enabled = False
        End Try

    End Sub

    ' Basic check for TextBox values.
    Private Function InputValidated(ByVal InputBox As TextBox, ByVal MaximumValue As Integer, ByRef ReturnValue As Integer) As Boolean
        ' An empty box counts as valid and ReturnValue is left untouched.
        InputValidated = True
        If InputBox.Text = "" Then
            ' Value was UNDEFINED, don't warn user!
        Else
            ' Make sure MaximumValue is of "##,###" length.
            If MaximumValue = 0 Then
                ' Zero means "derive from the box", e.g. MaxLength 5 gives 99999.
                MaximumValue = Integer.Parse(New String("9"c, InputBox.MaxLength))
            End If
            ' ReturnValue := TextBox numeric data
            Dim NumericTest As Integer
            ' TryParse puts 0 in ReturnValue when the text is not a whole number, and values below
            ' 1 are rejected too.
            If Integer.TryParse(InputBox.Text, ReturnValue) AndAlso ReturnValue >= 1 Then
                NumericTest = 0
            Else
                NumericTest = 1
            End If
            ' "NumericTest" is 1 if TextBox value is not numeric or below 1.
            ' ReturnValue is ZERO if TextBox value is not numeric.
            If NumericTest = 1 Or ReturnValue > MaximumValue Then
                InputValidated = False
                ReturnValue = 0
                InputBox.Text = ""
            End If
        End If
    End Function


    ' Validation test for Longitude systems.
    Private Sub Longitude1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Longitude1.Validating
        ' Cancelling keeps focus here; since the bad text was cleared, the next attempt validates
        ' as empty.
        e.Cancel = Not InputValidated(Longitude1, 100000, Longitude_1)
    End Sub

    ' Validation test for Latitude systems.
    Private Sub Latitude1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Latitude1.Validating
        e.Cancel = Not InputValidated(Latitude1, 100000, Latitude_1)
    End Sub

    ' Validation test for Hauteur in 1st system.
    Private Sub Hauteur1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Hauteur1.Validating
        ' Heights use a tenfold lower ceiling than longitudes and latitudes.
        e.Cancel = Not InputValidated(Hauteur1, 10000, Hauteur_1)
    End Sub


    ' Validation test for Longitude in 2nd system.
    Private Sub Longitude2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Longitude2.Validating
        e.Cancel = Not InputValidated(Longitude2, 100000, Longitude_2)
    End Sub

    ' Validation test for Latitude in 2nd system.
    Private Sub Latitude2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Latitude2.Validating
        e.Cancel = Not InputValidated(Latitude2, 100000, Latitude_2)
    End Sub

    ' Validation test for Hauteur in 2nd system.
    Private Sub Hauteur2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Hauteur2.Validating
        e.Cancel = Not InputValidated(Hauteur2, 10000, Hauteur_2)
    End Sub


    ' Caculation of distance between 2 AL systems + duration.
    Private Sub CalculBt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalculBt.Click
        ' Any empty box stops the calculation and leaves both result labels as they were.
        If Longitude1.Text = "" Or Latitude1.Text = "" Or Hauteur1.Text = "" Or Longitude2.Text = "" Or Latitude2.Text = "" Or Hauteur2.Text = "" Then
            TravelBt.Enabled = False
            Exit Sub
        End If

        ' MTL scales only the travel time, not the distance; it stays 1 unless the unknown-route
        ' box is checked and its coefficient is at least 1.
        Dim MTL As Decimal = 1
        If UnknownRoute.Checked Then
            MTL = IIf(UnknownCoeff.Value >= 1, UnknownCoeff.Value, MTL)
        End If

        ' Euclidean distance: from (0,0,0) to (3,4,0) this gives 9 + 16 = 25, and the square root
        ' below gives 5.
        Distance = (Longitude_1 - Longitude_2) ^ 2 + (Latitude_1 - Latitude_2) ^ 2 + (Hauteur_1 - Hauteur_2) ^ 2
        Distance = Math.Sqrt(Distance)
        DistanceLbl.Text = ""

        If Curve.Checked Then
            ' Unlike MTL, the curve coefficient scales the distance itself, so it also changes the
            ' label and the value passed to Traveller.
            Distance *= IIf(CurveCoeff.Value >= 1, CurveCoeff.Value, 1)
        End If

        Dim Heures As Long = 0
        Dim Jour As Long = 0
        Dim An As Long = 0
        Dim Heures_ As Long = 0
        Dim Jours_ As Long = 0
        DureeLbl.Text = ""

        ' For the same system both labels stay empty, and TravelBt is disabled.
        If Distance = 0 Then
            ' Identical coordinates give zero distance; both labels stay empty.
            TravelBt.Enabled = False
            Exit Sub
        Else
            TravelBt.Enabled = True
        End If

        DistanceLbl.Text = Distance.ToString("###,##0.000") & " AL"

        ' Without a speed only the distance is shown.
        If VTL.Value = 0 Then
            Exit Sub
        End If

        ' E.g. distance 5, MTL 1.2 and speed 0.5 give 12 hours; CLng rounds to the nearest hour,
        ' with halves going to the even number.
        Heures = CLng(Distance * MTL / VTL.Value)
        ' E.g. 9000 hours gives 375 days and 0 hours left, then 1 year and 10 days left, displayed
        ' as "1 an, 10 jours".
        Jour = Math.DivRem(Heures, 24, Heures_)
        An = Math.DivRem(Jour, 365, Jours_)
        ' Under 24 hours only hours are shown; zero remainders are left out of longer durations.
        If Jour = 0 Then
            DureeLbl.Text = Heures.ToString("##,##0") & " heures"
        ElseIf An = 0 Then
            DureeLbl.Text = Jour.ToString & IIf(Jour = 1, " jour", " jours")
            If Heures_ > 0 Then DureeLbl.Text &= ", " & Heures_.ToString & IIf(Heures_ = 1, " heure", " heures")
        Else
            DureeLbl.Text = An.ToString & IIf(An = 1, " an", " ans")
            If Jours_ > 0 Then DureeLbl.Text &= ", " & Jours_.ToString & IIf(Jours_ = 1, " jour", " jours")
            If Heures_ > 0 Then DureeLbl.Text &= ", " & Heures_.ToString & IIf(Heures_ = 1, " heure", " heures")
        End If

    End Sub

    ' Switch Longitude, Latitude & Hauteur for 1st system.
    Private Sub DepartCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DepartCombo.SelectedIndexChanged
        If DepartCombo.SelectedItem Is Nothing Then Exit Sub
        ' Items starting with "<" are headings and leave the coordinates unchanged.
        If Mid(DepartCombo.SelectedItem.ToString, 1, 1) = "<" Then
            ' Title
        Else
            ' Each assignment is followed by InputValidated, because setting Text does not update
            ' the integer field; invalid or padded "0" values get cleared here.
            Longitude1.Text = Longitudes(DepartCombo.SelectedIndex)
            InputValidated(Longitude1, 100000, Longitude_1)
            Latitude1.Text = Latitudes(DepartCombo.SelectedIndex)
            InputValidated(Latitude1, 100000, Latitude_1)
            Hauteur1.Text = Hauteurs(DepartCombo.SelectedIndex)
            InputValidated(Hauteur1, 10000, Hauteur_1)
        End If
    End Sub

    ' Switch Longitude, Latitude & Hauteur for 2nd system.
    Private Sub ArriveeCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArriveeCombo.SelectedIndexChanged
        If ArriveeCombo.SelectedItem Is Nothing Then Exit Sub
        If Mid(ArriveeCombo.SelectedItem.ToString, 1, 1) = "<" Then
            ' Title
        Else
            Longitude2.Text = Longitudes(ArriveeCombo.SelectedIndex)
            InputValidated(Longitude2, 100000, Longitude_2)
            Latitude2.Text = Latitudes(ArriveeCombo.SelectedIndex)
            InputValidated(Latitude2, 100000, Latitude_2)
            Hauteur2.Text = Hauteurs(ArriveeCombo.SelectedIndex)
            InputValidated(Hauteur2, 10000, Hauteur_2)
        End If
    End Sub

    ' Get VTL from List
    Private Sub StarshipList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StarshipList.SelectedIndexChanged
        ' The stored speed string is converted implicitly to the control's numeric value.
        VTL.Value = Vaisseaux(StarshipList.SelectedIndex)
    End Sub

    ' Enable UnknownCoeff & set to DefaultCoeff.
    Private Sub UnknownRoute_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnknownRoute.CheckedChanged
        If UnknownRoute.Checked Then
            UnknownCoeff.Enabled = True
            ' Parsed with the French culture so "1,20" means 1.2 whatever the machine's culture.
            UnknownCoeff.Value = Decimal.Parse("1,20", New Globalization.CultureInfo("fr-FR"))
        Else
            UnknownCoeff.Enabled = False
            ' Resets to zero; CalculBt_Click only applies the coefficient while the box is
            ' checked.
            UnknownCoeff.Value = Decimal.Parse("0,00")
        End If
    End Sub

    ' Enable CurveCoeff & set to DefaultCoeff.
    Private Sub Curve_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Curve.CheckedChanged
        If Curve.Checked Then
            CurveCoeff.Enabled = True
            CurveCoeff.Value = Decimal.Parse("1,00", New Globalization.CultureInfo("fr-FR"))
        Else
            CurveCoeff.Enabled = False
            CurveCoeff.Value = Decimal.Parse("0,00")
        End If
    End Sub

    ' Basic check for UnknownCoeff values.
    Private Sub UnknownCoeff_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles UnknownCoeff.Validating
        ' Blocks leaving the control with a coefficient below 1, the same floor CalculBt_Click
        ' enforces.
        If UnknownCoeff.Value < 1 Then
            e.Cancel = True
        End If
    End Sub

    ' Basic check for CurveCoeff values.
    Private Sub CurveCoeff_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CurveCoeff.Validating
        If CurveCoeff.Value < 1 Then
            e.Cancel = True
        End If
    End Sub


    ' Open file of Longitudes, Latitudes & Hauteurs.
    Private Sub LoadMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadMenuItem.Click
        Dim MyFileDialog As New OpenFileDialog()
        Dim MyResult As System.Windows.Forms.DialogResult

        With MyFileDialog
            .Title = "Ouvrir un fichier de Répertoire Astrographique"
            .CheckFileExists = True
            .DefaultExt = ".data"
            .Filter = "Tous les fichiers (*.*)|*.*"
            .InitialDirectory = DataDirectory
            .RestoreDirectory = True
        End With

        MyResult = MyFileDialog.ShowDialog()
        If MyResult = Windows.Forms.DialogResult.OK Then
            ' The path is recorded before loading, so it changes even if the file then fails to
            ' load.
            DirectoryFile = MyFileDialog.FileName
            LoadData(MyFileDialog.FileName)
        End If
    End Sub

    ' Empty unFillable values + TextBoxes.
    Private Sub LoadData(ByVal DataFile As String)
        Dim Donnees As String
        ' Cleanup
        DepartCombo.Items.Clear()
        ArriveeCombo.Items.Clear()
        Longitude1.Text = ""
        Latitude1.Text = ""
        Hauteur1.Text = ""
        Longitude2.Text = ""
        Latitude2.Text = ""
        Hauteur2.Text = ""
        Longitudes.Clear()
        Latitudes.Clear()
        Hauteurs.Clear()

        ' Loading
        Dim UserData As String()
        Dim Lecteur As IO.StreamReader
        Try
            Lecteur = New IO.StreamReader(DataFile, System.Text.Encoding.UTF8)
            While Lecteur.EndOfStream = False
                ' Padding fills missing coordinates with "0", e.g. "Sol;10" splits to "Sol", "10",
                ' "0", "0"; a 0 coordinate is later rejected by InputValidated as below 1.
                Donnees = Lecteur.ReadLine & ",0,0,0,0"
                UserData = Donnees.Split(New Char() {","c, ";"c}, 8)
                DepartCombo.Items.Add(UserData(0))
                ArriveeCombo.Items.Add(UserData(0))
                Longitudes.Add(UserData(1))
                Latitudes.Add(UserData(2))
                Hauteurs.Add(UserData(3))
            End While
            Lecteur.Close()
            ' The combos are enabled only when the whole file was read.
            DepartCombo.Enabled = True
            ArriveeCombo.Enabled = True
        Catch ex As Exception
            ' Systems read before the error stay in the combos, but the combos are disabled.
            DepartCombo.Enabled = False
            ArriveeCombo.Enabled = False
        End Try
    End Sub

    ' Edit AL Systems
    Private Sub EditMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMenuItem.Click
        Dim MonEditeur As New Editor
        MonEditeur.DataDirectory = DataDirectory
        ' Modal, so the Editor's DirectoryFile is final when read below.
        MonEditeur.ShowDialog()
        ' An empty path means the Editor returned no file; the user is asked only when the file
        ' differs from the current one.
        If MonEditeur.DirectoryFile <> "" Then
            If MonEditeur.DirectoryFile <> DirectoryFile Then
                Dim Reponse As MsgBoxResult = MsgBox(String.Format("Voulez-vous charger le fichier {0} ?", MonEditeur.DirectoryFile), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Application.ProductName)
                If Reponse = MsgBoxResult.Yes Then
                    DirectoryFile = MonEditeur.DirectoryFile
                    LoadData(DirectoryFile)
                End If
            End If
        End If
    End Sub

    ' Close Astrogateur
    Private Sub QuitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitMenuItem.Click
        Application.Exit()
    End Sub

    ' Show About Box
    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
        ' The year shown is the current clock's year.
        MsgBox("Version " & Application.ProductVersion & vbLf & vbCr & vbLf & vbCr & Chr(169) & " " & Application.CompanyName & " " & Date.Now.Year.ToString, MsgBoxStyle.Information, Application.ProductName)
    End Sub

    ' Travel Form
    Private Sub TravelBt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TravelBt.Click
        Dim MonVoyageur As New Traveller()
        MonVoyageur.RouteInconnue = UnknownRoute.Checked
        ' A zero speed is not passed on, leaving the Traveller's VTL as it is.
        If VTL.Value <> 0 Then
            MonVoyageur.VTL = VTL.Value
        End If
        MonVoyageur.Distance = Distance
        MonVoyageur.ShowDialog()
    End Sub
End Class
End Namespace
