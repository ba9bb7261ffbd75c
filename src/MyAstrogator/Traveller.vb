' Builds a travel log for a route and shows it in the TravelView list. The form's load handler
' walks the route in 100-unit legs and rolls 2d6 for each leg to decide whether a phenomenon, an
' encounter or nothing happens there; any event gets a random offset within the leg. The
' text-building functions use rollDice to pick table entries, and newEvent writes each event as a
' row of EAL, position and text. The route properties must be set before the form loads, because
' the load handler and newEvent read the backing fields directly. newEvent also relies on the
' shared parcours counter holding the start of the current leg.
Namespace MyAstrogator
Public Class Traveller

    ' Variable privée
    Dim parcours As Integer
    ''' <summary>
    ''' When True, newEvent adds "Point de Vérité" rows at the 50 and 100 marks of each leg that
    ''' gets an event.
    ''' </summary>
    Private pRouteInconnue As Boolean
    ''' <summary>
    ''' Positions are divided by this to give EAL numbers, so it must be nonzero before the form
    ''' loads; a zero makes the division infinite and CInt then fails.
    ''' </summary>
    Private pVTL As Integer
    ''' <summary>
    ''' Route length; the load handler truncates it to whole units to count legs, but events are
    ''' compared against the exact value.
    ''' </summary>
    Private pDistance As Decimal
    ''' <summary>
    ''' Tech level that selects the encounter table on the first leg, where positions are below 100.
    ''' </summary>
    Private pNTDepart As Integer
    ''' <summary>
    ''' Tech level that selects the encounter table on the last leg, when 100 or fewer units remain.
    ''' </summary>
    Private pNTArrivee As Integer

    ' Accès aux variables
    Public Property RouteInconnue() As Boolean
        Get
            Return pRouteInconnue
        End Get
        Set(ByVal value As Boolean)
            pRouteInconnue = value
        End Set
    End Property
    Public Property VTL() As Integer
        Get
            Return pVTL
        End Get
        Set(ByVal value As Integer)
            pVTL = value
        End Set
    End Property
    Public Property Distance() As Decimal
        Get
            Return pDistance
        End Get
        Set(ByVal value As Decimal)
            pDistance = value
        End Set
    End Property
    Public Property NTDepart() As Integer
        Get
            Return pNTDepart
        End Get
        Set(ByVal value As Integer)
            pNTDepart = value
        End Set
    End Property
    Public Property NTArrivee() As Integer
        Get
            Return pNTArrivee
        End Get
        Set(ByVal value As Integer)
            pNTArrivee = value
        End Set
    End Property

    ' Lancer de dé
    Private Function rollDice(ByVal number As Integer,
                              Optional ByVal faces As Integer = 6
                              ) As Integer

        ' Sums number rolls of a die with faces sides; Int(faces * Rnd() + 1) maps Rnd's [0, 1)
        ' onto 1..faces, so 2d6 gives 2 to 12, and a number of 0 or less returns 0.
        Dim i As Integer
        Dim tot As Integer

        ' Reseeds the generator from the system timer on every call.
        Randomize()

        tot = 0

        For i = 1 To number
            tot = tot + CInt(Int(faces * Rnd() + 1))
        Next

        ' on retourne le résultat
        Return tot
    End Function

    ' Nouvel évènement
    Private Sub newEvent(ByVal EncounterAt As Integer,
                         ByVal EventText As String
                         )

        ' Variables locales
        Dim EAL As Integer
        Dim CheckPoint1 As Integer
        Dim EAL1 As Integer
        Dim CheckPoint2 As Integer
        Dim EAL2 As Integer

        ' Adds the event row and, on an unknown route, up to two truth-point rows at 50 and 100
        ' units into the current leg, in order of position; parcours must still hold the leg's
        ' start when this runs.
        CheckPoint1 = parcours + EncounterAt
        CheckPoint2 = parcours + 50

        ' Premier EAL
        EAL = CInt(1 + Int(CheckPoint1 / pVTL))
        ' Each EAL is 1 + floor(position / VTL): with parcours 200, EncounterAt 30 and VTL 20, the
        ' event is at 230 with EAL 12, the 250 mark gets EAL 13 and the 300 mark EAL 16.
        EAL1 = CInt(1 + Int(CheckPoint2 / pVTL))
        EAL2 = CInt(1 + Int((parcours + 100) / pVTL))

        ' Route inconnue : Point de Verité (si avant le 1er EAL)
        If (pRouteInconnue And EncounterAt > 50) Then
            ' An event past the midpoint lists the 50 mark first; no distance check is needed,
            ' since the event lies before the junction and so parcours + 50 does too.
            TravelView.Items.Add(New ListViewItem(New String() _
                                                  {EAL1.ToString,
                                                   (parcours + 50).ToString,
                                                   "Point de Vérité"}))
        End If

        ' Affiche l'événement
        TravelView.Items.Add(New ListViewItem(New String() _
                                              {EAL.ToString,
                                               CheckPoint1.ToString,
                                               EventText}))

        ' Route inconnue : Point de Verité (si après le 1er EAL et avant la jonction)
        If (pRouteInconnue And EncounterAt <= 50 And (parcours + 50) < pDistance) Then
            ' An event at or before the midpoint is listed first, and the 50 mark follows only if
            ' it lies before the junction.
            TravelView.Items.Add(New ListViewItem(New String() _
                                                  {EAL1.ToString,
                                                   (parcours + 50).ToString,
                                                   "Point de Vérité"}))
        End If

        ' Route inconnue : Point de Verité (2eme EAL avant jonction)
        If (pRouteInconnue And (parcours + 100) < pDistance) Then
            ' The 100 mark, which is also the next leg's start, is listed only if it is before the
            ' junction; legs without an event get no truth points, as this method is their only
            ' source.
            TravelView.Items.Add(New ListViewItem(New String() _
                                                  {EAL2.ToString,
                                                   (parcours + 100).ToString,
                                                   "Point de Vérité"}))
        End If

    End Sub

    ' Ciel des reflets
    Private Function reflet() As String

        ' Variable temporaire
        Dim str As String

        ' The odds are 3, 2 and 1 in 6 for the three reflection types.
        Select Case rollDice(1, 6)
            Case 1 To 3
                str = "Reflet -- naine blanche"
            Case 4 To 5
                str = "Reflet -- étoile à neutrons"
            Case 6
                str = "Reflet -- trou noir"
            Case Else
                str = ""
        End Select

        Return str

    End Function
    Private Function cathedrale() As String

        ' Variable temporaire
        Dim temp As Integer
        Dim str As String

        ' Calcul de la dimension
        temp = 5 * (rollDice(2, 6) + 1)
        ' The detour is 5 × (2d6 + 1), from 15 to 65, and the diameter is Int(2 × detour / π),
        ' treating the detour as half a circumference; a roll of 7 gives a 40 EAL detour and a 25
        ' EAL diameter.
        str = "Cathédrale : " _
            & (Int((temp * 2) / Math.PI)).ToString _
            & " EAL de diamètre, " _
            & (temp).ToString _
            & " EAL de détour"

        Return str

    End Function
    Private Function follets() As String

        ' Variable temporaire
        Dim str As String

        ' The count and the attitude come from two separate 2d6 rolls, so the count runs from 2 to
        ' 12 follets.
        str = rollDice(2, 6).ToString & " Follets"

        ' Attitude is hostile on 2 to 5, wary on 6 to 9, indifferent on 10 or 11, and chatty on
        ' 12.
        Select Case rollDice(2, 6)
            Case 2 To 5
                str += " hostiles : attaque immédiate"
            Case 6 To 9
                str += " méfiants : attaque si provocation"
            Case 10 To 11
                str += " indifférents"
            Case 12
                str += " bavards"
        End Select

        Return str

    End Function
    Private Function suspect() As String

        ' Variable temporaire
        Dim str As String

        ' On définit le type
        str = "Navire suspect : "
        ' Pirate on 1 in 6, otherwise a smuggler.
        If (rollDice(1, 6) = 1) Then
            str += "Pirate !"
        Else
            str += "Contrebandier..."
        End If

        Return str

    End Function
    Private Function douanes() As String

        ' Variable temporaire
        Dim str As String

        str = "Vaisseau des Douanes"

        ' Inspection on a 1 to 3, an even chance.
        If rollDice(1, 6) < 4 Then
            str = str & " : Contrôle !"
        End If

        Return str

    End Function
    Private Function encounter(ByVal NT As Integer) As String

        Dim str As String

        str = ""

        ' Picks one of three tables by tech level: 1 to 4, 5 to 6, or any other value, which
        ' includes the 0 the load handler passes for middle legs.
        Select Case NT
            Case 1 To 4

                Select Case rollDice(1, 6)

                    Case 1 To 2
                        str = "Tempête"

                    Case 3 To 4
                        str = cathedrale()
                    Case 5
                        str = follets()

                    Case 6

                        ' A 6 on the first roll leads to a ship subtable, and some of its rows
                        ' roll again for the ship class or an inspection.
                        Select Case rollDice(1, 6)

                            Case 1 To 2
                                Select Case rollDice(1, 6)
                                    Case 1 : str = "Candel Corsaire"
                                    Case 2 : str = "Tabron Corsaire"
                                    Case 3 To 4 : str = "Transistel Corsaire"
                                    Case 5 : str = "Classe I Corsaire"
                                    Case 6 : str = "Classe II Corsaire"
                                End Select

                            Case 3, 5
                                str = "Cargot Varlet de 500 tonnes ou plus"

                            Case 4
                                str = "Vaisseau Varlet militaire"

                                If rollDice(1, 6) < 4 Then
                                    str = str & ". Contrôle !"
                                End If

                            Case 6
                                str = suspect()

                        End Select

                End Select

            Case 5 To 6

                Select Case rollDice(1, 6)

                    Case 1 To 2
                        str = "Tempête"

                    Case 3 To 4
                        str = cathedrale()

                    Case 5 To 6

                        ' In the 5 to 6 table, a 5 or 6 means trade traffic, so follets never
                        ' appear at these levels; NT 6 adds Lehouine traffic to the mix.
                        If NT = 5 Then
                            Select Case rollDice(1, 6)
                                Case 1 To 4 : str = "Vaisseaux commerciaux Varlet de tous types"
                                Case 5 To 6 : str = douanes()
                            End Select
                        Else
                            Select Case rollDice(1, 6)
                                Case 1 To 3 : str = "Plusieurs vaisseaux commerciaux Varlet"
                                Case 4 : str = "Plusieurs vaisseaux commerciaux Varlet et un vaisseau Lehouine"
                                Case 5 : str = "Plusieurs vaisseaux commerciaux Varlet et Lehouine"
                                Case 6 : str = douanes()
                            End Select
                        End If

                End Select

            Case Else

                ' Same storm, cathedral and follet odds as the 1 to 4 table, with a different ship
                ' subtable.
                Select Case rollDice(1, 6)

                    Case 1 To 2
                        str = "Tempête"

                    Case 3 To 4
                        str = cathedrale()

                    Case 5
                        str = follets()

                    Case 6

                        Select Case rollDice(1, 6)

                            Case 1
                                str = "Classe I, II, III, IV ou V"

                            Case 2
                                str = "Tracevide, Candel, Tabron ou Transistel"

                            Case 3
                                str = "Chasseur ou Chasseur Lourd"

                            Case 4
                                str = "Vaisseau Lehouine civil. Embarquement possible"

                            Case 5
                                str = "Vaisseau Varlet ou Lehouine de la Division Nova"

                                ' Inspection here happens only on a 1, less often than the 1 to 3
                                ' for the Varlet military ship.
                                If rollDice(1, 6) = 1 Then
                                    str = str & ". Contrôle !"
                                End If

                            Case 6 ' Vaisseau suspect
                                str = suspect()

                        End Select

                End Select

        End Select

        Return str

    End Function

    Private Sub Traveller_Load(sender As Object,
                               e As EventArgs
                               ) Handles MyBase.Load

        ' Affiche le nom dans le titre
        Me.Text = Application.ProductName & " - Carnet de bord"

        ' Local variables
        Dim length As Integer
        Dim event_at As Integer

        ' on initialise
        parcours = 0

        ' on recopie le parcours
        length = Convert.ToInt32(Int(pDistance))
        event_at = 0

        Do While length > 0

            ' For each leg, 2d6 of 2 to 4 gives nothing, 5 to 9 a natural phenomenon, and 10 to 12
            ' an encounter.
            Select Case rollDice(2, 6)

                Case 5 To 9  ' Système 05 à 09

                    Randomize()
                    ' Offset of 1 to 100 within the leg.
                    event_at = CInt(Int(100 * Rnd() + 1))

                    ' Événement ayant lieu avant la jonction
                    If (parcours + event_at) < pDistance Then

                        ' Evènement le plus bénin
                        Select Case rollDice(1, 6)

                            Case 1 To 2 ' Cathédrale
                                newEvent(event_at, cathedrale())
                            Case 3 To 4 ' Spire
                                newEvent(event_at, "Spire")
                            Case 5 To 6 ' Conséquence reflet
                                newEvent(event_at, reflet)

                        End Select

                    End If

                Case 10 To 12 ' Système 10 à 12

                    Randomize()
                    event_at = CInt(Int(100 * Rnd() + 1))

                    ' Événement ayant lieu avant la jonction
                    If (parcours + event_at) < pDistance Then
                        ' The first leg uses the departure table even when it is also the last, so
                        ' a route of 100 or less never uses NTArrivee; with distance 250, the legs
                        ' at 0, 100 and 200 use NTDepart, 0 and NTArrivee.
                        If parcours < 100 Then
                            newEvent(event_at, encounter(pNTDepart))
                        ElseIf length <= 100 Then
                            newEvent(event_at, encounter(pNTArrivee))
                        Else
                            newEvent(event_at, encounter(0))
                        End If
                    End If

            End Select

            ' Incrémente le parcours et décrémente 
            parcours += 100
            ' Both counters move by a full 100 whatever the offset was, so each leg holds at most
            ' one event.
            length -= 100

        Loop

    End Sub

End Class
End Namespace
