' Runs the astrogation window: it loads a directory of star systems and a list of starships from
' data files in the user's Documents folder, checks six coordinate boxes, and works out the
' straight-line distance, travel time, antimatter needs and cost of a trip. Loading fills the
' combo items and the parallel ArrayLists in one pass, so a combo's SelectedIndex is also the
' index into longitudes, latitudes, hauteurs and nts. The Validating and combo handlers store
' parsed coordinates in the six integer fields, which CalculBt_Click reads. CalculBt_Click also
' stores distance and enables TravelBt, whose handler hands that distance to a Traveller dialog.
' The directory can be reloaded from the menu or after editing, but the starship file is read only
' in Main_Load.
Imports System.IO
Imports System.Math
Imports System.Convert


Namespace MyAstrogator
Public Class Main
    ''' <summary>
    ''' Folder named after the product under My Documents; both data files are looked for here, and
    ''' the open dialog and the Editor start here.
    ''' </summary>
    Private dataDirectory As String
    ''' <summary>
    ''' Path of the directory file now loaded, compared with the Editor's result so the same file is
    ''' not offered again.
    ''' </summary>
    Private directoryFile As String
    ''' <summary>
    ''' Last accepted coordinates: inputValidated sets one to 0 when its box is rejected and leaves
    ''' it unchanged when its box is empty.
    ''' </summary>
    Private longitude_1, latitude_1, hauteur_1, longitude_2, latitude_2, hauteur_2 As Integer
    ''' <summary>
    ''' Length of the trip from the last calculation, after the curve coefficient, kept for
    ''' TravelBt_Click.
    ''' </summary>
    Private distance As Double
    ''' <summary>
    ''' Entry i holds the raw text of a field of directory line i; it is parsed only when copied
    ''' into a coordinate box.
    ''' </summary>
    Private longitudes As ArrayList = New ArrayList
    Private latitudes As ArrayList = New ArrayList
    Private hauteurs As ArrayList = New ArrayList
    Private nts As ArrayList = New ArrayList
    Private vaisseaux As ArrayList = New ArrayList
    ''' <summary>
    ''' Starship objects, in the same order as the StarshipList items.
    ''' </summary>
    Private starships As ArrayList = New ArrayList

    ''' <summary>
    ''' Maximum number of pieces a Split may return; any further separators stay inside the last
    ''' piece.
    ''' </summary>
    Friend Const DirectoryDataFields = 8
    Friend Const StarshipDataFields = 4

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default directory file is default.data; if it is absent, the executable's name with
        ' a .data extension is used, so Astro.exe gives Astro.data.
        dataDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & Application.ProductName
        directoryFile = dataDirectory & "\default.data"

        If Not My.Computer.FileSystem.FileExists(directoryFile) Then
            Dim f = My.Computer.FileSystem.GetFileInfo(Application.ExecutablePath)
            directoryFile = dataDirectory & "\" & f.Name.Replace(f.Extension, ".data")
        End If

        loadData(directoryFile)

        Dim fichier_vaisseaux As String = dataDirectory & "\vaisseaux.data"
        Try
            Dim sr As StreamReader = New StreamReader(fichier_vaisseaux, System.Text.Encoding.UTF8)
            Do While Not sr.EndOfStream
                Dim results() As String
                ' The padding gives a line holding only a name three pieces: "Cargo" becomes
                ' "Cargo,0,0", so it loads with VTL 0 and cost 0. The default VTL of 10 applies
                ' only when the field is present but not a number.
                Dim starship_line As String = sr.ReadLine & ",0,0"
                results = starship_line.Split(",;".ToCharArray, StarshipDataFields)
                StarshipList.Items.Add(results(0))
                vaisseaux.Add(results(1))
                Dim vaisseau As Starship = New Starship
                vaisseau.Name = results(0)
                If Not Integer.TryParse(results(1), vaisseau.VTL) Then vaisseau.VTL = 10
                If Not Integer.TryParse(results(2), vaisseau.Cost) Then vaisseau.Cost = 0
                starships.Add(vaisseau)
            Loop
            sr.Close()
        Catch ex As Exception
            ' Any error, including a missing file, disables the ship panel; ships read before the
            ' error stay in the list.
            StarshipPanel.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for an empty box without touching returnValue, otherwise parses the text into
    ''' returnValue. On a bad value it empties the box and sets returnValue to 0.
    ''' </summary>
    Private Function inputValidated(ByVal inputBox As TextBox, ByVal maximumValue As Integer, ByRef returnValue As Integer) As Boolean

        inputValidated = True
        If inputBox.Text = "" Then Exit Function

        ' With no limit given, the limit is as many nines as the box allows: MaxLength 5 gives
        ' 99999.
        If maximumValue = 0 Then maximumValue = Integer.Parse(New String("9"c, inputBox.MaxLength))

        ' Accepted range is 1 to maximumValue, so "0", "-3" or "abc" are rejected.
        If Not Integer.TryParse(inputBox.Text, returnValue) OrElse returnValue < 1 _
            Or returnValue > maximumValue Then
            inputValidated = False
            returnValue = 0
            inputBox.Text = ""
        End If
    End Function

    ''' <summary>
    ''' Cancel keeps focus in the box until it holds a valid number or is empty; longitude and
    ''' latitude go up to 100000, height up to 10000.
    ''' </summary>
    Private Sub Longitude1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Longitude1.Validating
        e.Cancel = Not Me.inputValidated(Longitude1, 100000, longitude_1)
    End Sub
    Private Sub Latitude1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Latitude1.Validating
        e.Cancel = Not Me.inputValidated(Latitude1, 100000, latitude_1)
    End Sub
    Private Sub Hauteur1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Hauteur1.Validating
        e.Cancel = Not Me.inputValidated(Hauteur1, 10000, hauteur_1)
    End Sub
    Private Sub Longitude2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Longitude2.Validating
        e.Cancel = Not Me.inputValidated(Longitude2, 100000, longitude_2)
    End Sub
    Private Sub Latitude2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Latitude2.Validating
        e.Cancel = Not Me.inputValidated(Latitude2, 100000, latitude_2)
    End Sub
    Private Sub Hauteur2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Hauteur2.Validating
        e.Cancel = Not Me.inputValidated(Hauteur2, 10000, hauteur_2)
    End Sub

    Private Sub CalculBt_Click(sender As Object, e As EventArgs) Handles CalculBt.Click

        ' Any empty box means no trip, so Voyage is turned off and the labels keep their old text.
        If Longitude1.Text = "" Or Latitude1.Text = "" Or Hauteur1.Text = "" Or
            Longitude2.Text = "" Or Latitude2.Text = "" Or Hauteur2.Text = "" Then
            TravelBt.Enabled = False
            Exit Sub
        End If

        Dim rAnnees As Long
        Dim vdc As Decimal '---- Vitesse de distorsion
        vdc = Decimal.One

        ' The unknown-route coefficient applies only when the route box is checked and VTL is not
        ' 3000; a value under 1 falls back to 1.
        If (UnknownRoute.Checked And VTL.Value <> 3000) Then
            vdc = IIf(UnknownCoeff.Value >= Decimal.One, UnknownCoeff.Value, vdc)
        End If

        '---- formule classique d'un calcul de distance
        distance = Pow(longitude_1 - longitude_2, 2) + Pow(latitude_1 - latitude_2, 2) _
            + Pow(hauteur_1 - hauteur_2, 2)
        ' Euclidean distance: from (0,0,0) to (3,4,0) it is Sqrt(9 + 16) = 5.
        distance = Sqrt(distance)
        DistanceLbl.Text = ""

        If Curve.Checked Then
            ' The curve lengthens the trip: with a coefficient of 1.5, a distance of 5 becomes
            ' 7.5; values under 1 count as 1.
            distance *= IIf(CurveCoeff.Value >= Decimal.One, CurveCoeff.Value, 1)
        End If

        '---- calcul du temps de voyage
        Dim Temps_Voyage_seconde As Long = 0 '---- En secondes
        '---- calcul la durée du voyage
        Dim Heures, Jours, rMinutes, rHeures, rJours, rSecondes As Long
        '---- calcul des antimatieres
        Dim matieres As Integer
        Dim antimatieresCentaines, antimatieresDizaines, antimatieresHeures, antimatieresMinutes As Integer
        Dim vaisseau As Starship

        DureeLbl.Text = ""

        '---- On ne fait rien si la distance est 0
        If distance = 0 Then
            ' A zero distance means both points are the same; there is nothing to show and no trip
            ' to start.
            TravelBt.Enabled = False
            Exit Sub
        End If

        ' The travel log divides by the speed too, so Voyage needs one.
        TravelBt.Enabled = VTL.Value <> 0

        DistanceLbl.Text = distance.ToString("###,##0.000") & " AL"

        '---- Pas de calcul si VTL = 0
        If VTL.Value = 0 Then
            Exit Sub
        End If

        ' Whole hours are truncated and then split into years, days and hours. At VTL 10 with vdc
        ' 1, 1000 AL gives 100 h, which is 4 days and 4 h, shown as "4 jours, 4 heures".
        Heures = Int(distance * vdc / VTL.Value)
        Jours = DivRem(Heures, 24, rHeures)
        rAnnees = DivRem(Jours, 365, rJours)

        '---- si le temps est inferieurs à une heure
        If (Jours = 0) Then
            If (Heures = 0) Then
                ' Under one hour, the time is recomputed in seconds: 1 AL at VTL 10 gives 360 s,
                ' which is 6 minutes and 0 seconds, shown as "6 minutes".
                Temps_Voyage_seconde = distance * vdc * 3600 / VTL.Value
                rMinutes = DivRem(Temps_Voyage_seconde, 60, rSecondes)
                If (rMinutes = 0) Then
                    DureeLbl.Text = Temps_Voyage_seconde.ToString & " secondes"
                Else
                    DureeLbl.Text = rMinutes.ToString & IIf(rMinutes = 1, " minute", " minutes")
                    If (rSecondes > 0) Then
                        DureeLbl.Text &= ", " & rSecondes.ToString & IIf(rSecondes = 1, " seconde", " secondes")
                    End If
                End If
            Else
                '---- temps inferieurs à 1 jour
                DureeLbl.Text = Heures.ToString("##,##0") & IIf(Heures = 1, " heure", " heures")
            End If
        ElseIf (rAnnees = 0) Then
            '---- temps inferieurs à 1 année
            DureeLbl.Text = Jours.ToString & IIf(Jours = 1, " jour", " jours")
            If (rHeures > 0) Then
                DureeLbl.Text &= ", " & rHeures.ToString & IIf(rHeures = 1, " heure", " heures")
            End If
        Else
            '---- temps supérieurs ou egal à 1 année
            DureeLbl.Text = rAnnees.ToString & IIf(rAnnees = 1, " an", " ans")
            If (rJours > 0) Then
                DureeLbl.Text &= ", " & rJours.ToString & IIf(rJours = 1, " jour", " jours")
            End If
            If (rHeures > 0) Then
                DureeLbl.Text &= ", " & rHeures.ToString & IIf(rHeures = 1, " heure", " heures")
            End If
        End If

        ' Travel time in minutes. rMinutes is only set in the under-an-hour branch, so for longer
        ' trips this is 60 * Heures: 10 h gives 600.
        matieres = 60 * Heures + rMinutes
        '-- on arrondi les antimatieres pour la clasule de 5 mn
        antimatieresCentaines = Int(matieres / 15) * 200
        antimatieresDizaines = Int(matieres / 15) * 2
        antimatieresHeures = 0
        antimatieresMinutes = 0

        ' A fill time over 60 minutes is split into hours and minutes: 80 becomes 1h 20m, while
        ' exactly 60 stays as 60m.
        If (antimatieresDizaines > 60) Then
            antimatieresHeures = Int(antimatieresDizaines / 60)
            antimatieresMinutes = antimatieresDizaines - antimatieresHeures * 60
        Else
            antimatieresMinutes = antimatieresDizaines
        End If

        AmatLbl.Text = "- Poids : " & matieres.ToString("###,##0") & " kgs" & vbCrLf &
            "- Prix : " & antimatieresCentaines.ToString("#,###,##0") & " crédits" & vbCrLf &
            "- Plein :" & IIf(antimatieresHeures = 0, "", " " + antimatieresHeures.ToString("#0") + "h") &
            IIf(antimatieresMinutes = 0, "", " " + antimatieresMinutes.ToString("#0") + "m")

        '---- Calcul du coût
        If StarshipList.SelectedIndex < 0 Then
            ' With no ship selected there is no cost to show; the distance, time and antimatter
            ' labels are already filled.
            CoutLbl.Text = ""
            Exit Sub
        End If
        ' starships and StarshipList are filled in the same loop, so their indexes match. The price
        ' per AL comes from the ship data, not from the Cost box. For example, 5 AL at 100 gives
        ' 500 credits.
        vaisseau = starships(StarshipList.SelectedIndex)
        If (vaisseau.Cost <> 0) Then
            CoutLbl.Text = (distance * vaisseau.Cost).ToString("###,###,##0") & " crédits"
        Else
            CoutLbl.Text = ""
        End If
    End Sub

    Private Sub DepartCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DepartCombo.SelectedIndexChanged
        ' Entries whose text starts with "<" are not systems and leave the boxes untouched. Each
        ' value runs through inputValidated so the fields are updated without a focus change; text
        ' that does not parse empties its box.
        If DepartCombo.SelectedItem Is Nothing OrElse Mid(DepartCombo.SelectedItem.ToString, 1, 1) = "<" Then Exit Sub
        Longitude1.Text = longitudes(DepartCombo.SelectedIndex)
        Me.inputValidated(Longitude1, 100000, longitude_1)
        Latitude1.Text = latitudes(DepartCombo.SelectedIndex)
        Me.inputValidated(Latitude1, 100000, latitude_1)
        Hauteur1.Text = hauteurs(DepartCombo.SelectedIndex)
        Me.inputValidated(Hauteur1, 10000, hauteur_1)
    End Sub

    Private Sub ArriveeCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ArriveeCombo.SelectedIndexChanged
        If ArriveeCombo.SelectedItem Is Nothing OrElse Mid(ArriveeCombo.SelectedItem.ToString, 1, 1) = "<" Then Exit Sub
        Longitude2.Text = longitudes(ArriveeCombo.SelectedIndex)
        Me.inputValidated(Longitude2, 100000, longitude_2)
        Latitude2.Text = latitudes(ArriveeCombo.SelectedIndex)
        Me.inputValidated(Latitude2, 100000, latitude_2)
        Hauteur2.Text = hauteurs(ArriveeCombo.SelectedIndex)
        Me.inputValidated(Hauteur2, 10000, hauteur_2)
    End Sub

    Private Sub StarshipList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StarshipList.SelectedIndexChanged
        Dim v As Starship
        ' The list index also indexes starships. Picking a ship copies its speed into VTL and
        ' shows its price in Cost.
        v = starships(StarshipList.SelectedIndex)
        VTL.Value = v.VTL
        Cost.Text = v.Cost.ToString("###,##0")
    End Sub

    Private Sub UnknownRoute_CheckedChanged(sender As Object, e As EventArgs) Handles UnknownRoute.CheckedChanged
        If UnknownRoute.Checked Then
            UnknownCoeff.Enabled = True
            ' Turning the route on starts the coefficient at 1.2. Turning it off sets 0, which
            ' CalculBt_Click never reads while the box is unchecked.
            UnknownCoeff.Value = 1.2D
        Else
            UnknownCoeff.Enabled = False
            UnknownCoeff.Value = Decimal.Parse("0,00")
        End If
    End Sub

    Private Sub Curve_CheckedChanged(sender As Object, e As EventArgs) Handles Curve.CheckedChanged
        If Curve.Checked Then
            CurveCoeff.Enabled = True
            ' Turning the curve on starts at 1, which leaves the distance unchanged until the
            ' coefficient is raised.
            CurveCoeff.Value = 1D
        Else
            CurveCoeff.Enabled = False
            CurveCoeff.Value = Decimal.Parse("0,00")
        End If
    End Sub

    Private Sub UnknownCoeff_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles UnknownCoeff.Validating
        ' Focus stays on the coefficient until it is at least 1, the same floor CalculBt_Click
        ' falls back to.
        If UnknownCoeff.Value < Decimal.One Then
            e.Cancel = True
        End If
    End Sub

    Private Sub CurveCoeff_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CurveCoeff.Validating
        If CurveCoeff.Value < Decimal.One Then
            e.Cancel = True
        End If
    End Sub

    Private Sub LoadMenuItem_Click(sender As Object, e As EventArgs) Handles LoadMenuItem.Click
        Dim dialogue As OpenFileDialog = New OpenFileDialog()
        With dialogue
            .Title = "Ouvrir un fichier de Répertoire Astrographique"
            .CheckFileExists = True
            .DefaultExt = ".data"
            .Filter = "Tous les fichiers (*.*)|*.*"
            .InitialDirectory = dataDirectory
            .RestoreDirectory = True
        End With

        Dim returnvalue As DialogResult
        returnvalue = dialogue.ShowDialog
        ' Only OK switches files; Cancel keeps the current directory loaded.
        If returnvalue = Windows.Forms.DialogResult.OK Then
            directoryFile = dialogue.FileName
            loadData(directoryFile)
        End If


    End Sub

    ''' <summary>
    ''' The lists are cleared before reading. On a read error, whatever lines were added so far
    ''' stay, and both combos are disabled until a file is read whole.
    ''' </summary>
    Private Sub loadData(ByVal directoryFile As String)
        ' Combos and boxes are cleared so an old selection cannot index the new lists. The integer
        ' coordinate fields keep their numbers, but the empty boxes stop CalculBt_Click.
        DepartCombo.Items.Clear()
        ArriveeCombo.Items.Clear()
        Longitude1.Text = ""
        Latitude1.Text = ""
        Hauteur1.Text = ""
        Longitude2.Text = ""
        Latitude2.Text = ""
        Hauteur2.Text = ""
        longitudes.Clear()
        latitudes.Clear()
        hauteurs.Clear()
        nts.Clear()

        Try
            Dim sr As StreamReader = New StreamReader(directoryFile, System.Text.Encoding.UTF8)
            Do While Not sr.EndOfStream
                Dim results() As String
                ' The padding ",0,0,0,0" guarantees results(1) to results(4) exist, so "Sol" alone
                ' loads at 0,0,0 with NT 0. Comma and semicolon both separate fields.
                Dim directory_line As String = sr.ReadLine & ",0,0,0,0"
                ' A full line plus padding has nine pieces. The limit of eight only merges the
                ' last two padding zeros, so results(0) to results(4) are unchanged.
                results = directory_line.Split(",;".ToCharArray, DirectoryDataFields)
                DepartCombo.Items.Add(results(0))
                ArriveeCombo.Items.Add(results(0))
                longitudes.Add(results(1))
                latitudes.Add(results(2))
                hauteurs.Add(results(3))
                nts.Add(results(4))
            Loop
            sr.Close()
            DepartCombo.Enabled = True
            ArriveeCombo.Enabled = True
        Catch ex As Exception
            DepartCombo.Enabled = False
            ArriveeCombo.Enabled = False
        End Try
    End Sub

    Private Sub EditMenuItem_Click(sender As Object, e As EventArgs) Handles EditMenuItem.Click
        ' The Editor starts in the data directory. After it closes, DirectoryFile holds the file
        ' it worked on, or is empty.
        Dim edt As Editor = New Editor() With {.DataDirectory = dataDirectory}
        edt.ShowDialog()

        ' A reload is offered only for a non-empty file other than the one already loaded.
        If edt.DirectoryFile <> "" AndAlso edt.DirectoryFile <> directoryFile Then
            Dim returnValue As MsgBoxResult
            returnValue = MsgBox(String.Format("Voulez-vous charger le fichier {0} ?", edt.DirectoryFile),
                                 MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Application.ProductName)
            If returnValue = MsgBoxResult.Yes Then
                directoryFile = edt.DirectoryFile
                loadData(directoryFile)
            End If
        End If
    End Sub

    Private Sub QuitMenuItem_Click(sender As Object, e As EventArgs) Handles QuitMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub AboutMenuItem_Click(sender As Object, e As EventArgs) Handles AboutMenuItem.Click
        MsgBox("Version " & Application.ProductVersion & vbLf & vbCr & vbLf & vbCr & Chr(169) &
            " " & Application.CompanyName & " " & Date.Now.Year.ToString, MsgBoxStyle.Information, Application.ProductName)
    End Sub

    Private Sub TravelBt_Click(sender As Object, e As EventArgs) Handles TravelBt.Click
        Dim t As New Traveller
        With t
            .RouteInconnue = UnknownRoute.Checked
            ' A zero VTL is not passed, so the Traveller keeps its own speed.
            If VTL.Value <> 0 Then .VTL = VTL.Value
            .Distance = distance
            ' The selected systems' NT picks the encounter tables of the first and last segments.
            If DepartCombo.SelectedIndex >= 0 Then .NTDepart = nts(DepartCombo.SelectedIndex)
            If ArriveeCombo.SelectedIndex >= 0 Then .NTArrivee = nts(ArriveeCombo.SelectedIndex)
            .ShowDialog()
        End With
    End Sub

    Private Sub Cost_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Cost.Validating
        Dim value As Integer
        ' An empty box can be left, and the grouped number written below reads back.
        If Cost.Text = "" Then Exit Sub
        ' AllowThousands lets text with group separators parse. Any other text empties the box and
        ' keeps focus there.
        If Not Int32.TryParse(Cost.Text, Globalization.NumberStyles.Integer Or Globalization.NumberStyles.AllowThousands, Nothing, value) Then
            Cost.Text = ""
            e.Cancel = True
        Else
            Cost.Text = value.ToString("##,##0")
            e.Cancel = False
        End If
    End Sub


End Class

End Namespace
