' Generates a random travel log for a route of Distance EAL and fills TravelBox with it when the
' form loads. Traveller_Load walks the route in 100-EAL legs and rolls 2d6 for each leg. The roll
' gives either an empty leg, a phenomenon (Cathedrale, Spire or Reflet) or an encounter from
' Encounter, whose tables depend on the NT value passed in. Every result goes through NewEvent,
' which adds Parcours, the shared start of the current leg, to the event's offset. The properties
' are only read during Load, so they must be set before the form loads.
Namespace WindowsApplication1
Public Class Traveller

    ''' <summary>
    ''' Start of the current leg in EAL; Traveller_Load resets it to 0 and advances it by 100 per
    ''' leg, and NewEvent adds it to every offset.
    ''' </summary>
    Private Parcours As Integer
    Private mRouteInconnue As Boolean
    ''' <summary>
    ''' When True, NewEvent adds Point de Vérité checkpoints at 50 and 100 EAL into each leg that
    ''' gets an event.
    ''' </summary>
    Public Property RouteInconnue() As Boolean
        Get
            Return mRouteInconnue
        End Get
        Set(ByVal Value As Boolean)
            mRouteInconnue = Value
        End Set
    End Property

    Private mVTL As Integer
    Public Property VTL() As Integer
        Get
            Return mVTL
        End Get
        Set(ByVal Value As Integer)
            mVTL = Value
        End Set
    End Property

    Private mDistance As Decimal
    ''' <summary>
    ''' Events are only listed at distances strictly below this value; the empty-leg marker may land
    ''' exactly on it.
    ''' </summary>
    Public Property Distance() As Decimal
        Get
            Return mDistance
        End Get
        Set(ByVal Value As Decimal)
            mDistance = Value
        End Set
    End Property

    Private mNTDepart As Integer
    ''' <summary>
    ''' Chooses the Encounter table on the first leg only; NTArrivee does the same for the last leg.
    ''' </summary>
    Public Property NTDepart() As Integer
        Get
            Return mNTDepart
        End Get
        Set(ByVal Value As Integer)
            mNTDepart = Value
        End Set
    End Property

    Private mNTArrivee As Integer
    Public Property NTArrivee() As Integer
        Get
            Return mNTArrivee
        End Get
        Set(ByVal Value As Integer)
            mNTArrivee = Value
        End Set
    End Property

    ''' <summary>
    ''' Each draw is 1 to Faces because Rnd is in [0,1), so Roll(2) gives 2 to 12 with 7 the most
    ''' likely, and Roll(1) gives 1 to 6.
    ''' </summary>
    Private Function Roll(ByVal Number As Integer, Optional ByVal Faces As Integer = 6) As Integer
        Dim i As Integer

        ' Returns a random integer result of throwing Number times a die of Faces faces
        Randomize()
        Roll = 0
        For i = 1 To Number
            Roll = Roll + Int(Faces * Rnd() + 1)
        Next

    End Function

    Private Sub NewEvent(ByVal EncounterAt As Integer, ByVal EventText As String)

        ' The checkpoint at 50 goes before or after the event, so the list stays in distance
        ' order; like the one at 100, it is listed only before the destination.
        If mRouteInconnue And EncounterAt > 50 Then TravelBox.Items.Add(CStr(Parcours + 50) & " EAL : " & "Point de Vérité")
        TravelBox.Items.Add(CStr(Parcours + EncounterAt) & " EAL : " & EventText)
        If mRouteInconnue And EncounterAt <= 50 And Parcours + 50 < mDistance Then TravelBox.Items.Add(CStr(Parcours + 50) & " EAL : " & "Point de Vérité")
        ' Example with Parcours 200, Distance 340 and an event at 70: the lines are 250
        ' checkpoint, 270 event, 300 checkpoint.
        If mRouteInconnue And Parcours + 100 < mDistance Then TravelBox.Items.Add(CStr(Parcours + 100) & " EAL : " & "Point de Vérité")

    End Sub

    Private Function Reflet() As String
        ' White dwarf on half the rolls, neutron star on a third, black hole on a sixth.
        Select Case Roll(1)
            Case 1 To 3 : Reflet = "Reflet -- naine blanche"
            Case 4 To 5 : Reflet = "Reflet -- étoile à neutrons"
            Case 6 : Reflet = "Reflet -- trou noir"
        End Select
    End Function

    Private Function Cathedrale() As String
        Dim IntDiameter As Double, IntDetour As Integer
        ' 2d6 plus 1, times 5, gives a detour of 15 to 65 EAL.
        IntDetour = 5 * (Roll(2) + 1)
        ' The detour is treated as half a circumference, so the diameter is 2 times the detour
        ' divided by pi, truncated; a roll of 7 gives a detour of 40 and a diameter of Int(25.46)
        ' = 25.
        IntDiameter = Int(IntDetour * 2 / Math.PI)
        Cathedrale = "Cathédrale : " & CStr(IntDiameter) & " EAL de diamètre, " & CStr(IntDetour) & " EAL de détour"
    End Function

    Private Function Follets() As String
        ' The count (2 to 12) and the attitude below come from two independent 2d6 rolls.
        Follets = CStr(Roll(2)) & " Follets"
        Select Case Roll(2)
            Case 2 To 5 : Follets = Follets & " hostiles : attaque immédiate"
            Case 6 To 9 : Follets = Follets & " méfiants : attaque si provocation"
            Case 10, 11 : Follets = Follets & " indifférents"
            Case 12 : Follets = Follets & " bavards"
        End Select

    End Function

    Private Function Suspect() As String
        Suspect = "Navire suspect : "
        ' A pirate on one roll in six, otherwise a smuggler.
        If Roll(1) = 1 Then
            Suspect = Suspect & "Pirate !"
        Else
            Suspect = Suspect & "Contrebandier..."
        End If
    End Function

    Private Function Douanes() As String
        Douanes = "Vaisseau des Douanes"
        ' A control happens on 1 to 3, half the time.
        If Roll(1) < 4 Then Douanes = Douanes + " : Contrôle !"

    End Function

    Private Function Encounter(ByVal NT As Integer) As String
        ' NT 1 to 4 and NT 5 or 6 get their own tables; every other value, including the 0 used
        ' mid-route, falls to Case Else.
        Select Case NT
            Case 1 To 4
                Select Case Roll(1)
                    Case 1, 2 : Encounter = "Tempête"
                    Case 3, 4 : Encounter = Cathedrale()
                    Case 5 : Encounter = Follets()
                    Case 6
                        ' This ship sub-table is reached only on a first roll of 6.
                        Select Case Roll(1)
                            Case 1, 2
                                Select Case Roll(1)
                                    Case 1 : Encounter = "Candel Corsaire"
                                    Case 2 : Encounter = "Tabron Corsaire"
                                    Case 3, 4 : Encounter = "Transistel Corsaire"
                                    Case 5 : Encounter = "Classe I Corsaire"
                                    Case 6 : Encounter = "Classe II Corsaire"
                                End Select
                            Case 3, 5 : Encounter = "Cargot Varlet de 500 tonnes ou plus"
                            Case 4
                                Encounter = "Vaisseau Varlet militaire"
                                If Roll(1) < 4 Then Encounter = Encounter + ". Contrôle !"
                            Case 6 : Encounter = Suspect()
                        End Select
                End Select
            Case 5, 6
                Select Case Roll(1)
                    Case 1, 2 : Encounter = "Tempête"
                    Case 3, 4 : Encounter = Cathedrale()
                    ' NT 5 and 6 have no Follets result; ships take two faces out of six instead.
                    Case 5, 6
                        If NT = 5 Then
                            Select Case Roll(1)
                                Case 1 To 4 : Encounter = "Vaisseaux commerciaux Varlet de tous types"
                                Case 5, 6 : Encounter = Douanes()
                            End Select
                        Else '(NT=6)
                            Select Case Roll(1)
                                Case 1 To 3 : Encounter = "Plusieurs vaisseaux commerciaux Varlet"
                                Case 4 : Encounter = "Plusieurs vaisseaux commerciaux Varlet et un vaisseau Lehouine"
                                Case 5 : Encounter = "Plusieurs vaisseaux commerciaux Varlet et Lehouine"
                                Case 6 : Encounter = Douanes()
                            End Select
                        End If
                End Select
            Case Else
                Select Case Roll(1)
                    Case 1, 2 : Encounter = "Tempête"
                    Case 3, 4 : Encounter = Cathedrale()
                    Case 5 : Encounter = Follets()
                    Case 6
                        Select Case Roll(1)
                            Case 1 : Encounter = "Classe I, II, III, IV ou V"
                            Case 2 : Encounter = "Tracevide, Candel, Tabron ou Transistel"
                            Case 3 : Encounter = "Chasseur ou Chasseur Lourd"
                            Case 4 : Encounter = "Vaisseau Lehouine civil. Embarquement possible"
                            Case 5
                                Encounter = "Vaisseau Varlet ou Lehouine de la Division Nova"
                                If Roll(1) = 1 Then Encounter = Encounter & ". Contrôle !"
                            Case 6 : Encounter = Suspect()
                        End Select
                End Select
        End Select

    End Function

    ''' <summary>
    ''' Runs once when the form loads and builds the whole log in one pass.
    ''' </summary>
    Private Sub Traveller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Application.ProductName & " - Carnet de bord"

        Dim RandomNumber As Integer
        Dim Reste As Integer

        Parcours = 0
        ' Only the whole part of Distance counts; 250 gives three legs starting at 0, 100 and 200,
        ' and a Distance of 0 or less leaves the list empty.
        Reste = CInt(Int(mDistance))
        While Reste > 0
            ' The outcomes are 2 to 4 (6 in 36) for an empty leg, 5 to 9 (24 in 36) for a
            ' phenomenon and 10 to 12 (6 in 36) for an encounter.
            Select Case Roll(2)
                Case 2 To 4
                    ' An empty leg is listed at its end, unless that lies past the destination.
                    If Parcours + 100 <= mDistance Then NewEvent(100, "Le Triche-Lumière est vide...")
                Case 5 To 9
                    Randomize()
                    ' The event's offset within the leg, from 1 to 100.
                    RandomNumber = Int(100 * Rnd() + 1)
                    ' An event at or past the destination is dropped, and that leg then gets no
                    ' entry at all, checkpoints included.
                    If Parcours + RandomNumber < mDistance Then
                        Select Case Roll(1)
                            Case 1, 2 : NewEvent(RandomNumber, Cathedrale())
                            Case 3, 4 : NewEvent(RandomNumber, "Spire")
                            Case 5, 6 : NewEvent(RandomNumber, Reflet())
                        End Select
                    End If
                Case Else
                    Randomize()
                    RandomNumber = Int(100 * Rnd() + 1)
                    If Parcours + RandomNumber < mDistance Then
                        ' The first leg uses the departure table and the last leg (Reste at most
                        ' 100) uses the arrival table; a route of one leg uses the departure table
                        ' because that test comes first.
                        If Parcours < 100 Then
                            NewEvent(RandomNumber, Encounter(mNTDepart))
                        ElseIf Reste <= 100 Then
                            NewEvent(RandomNumber, Encounter(mNTArrivee))
                        Else
                            NewEvent(RandomNumber, Encounter(0))
                        End If
                    End If
            End Select
            ' Both counters move together, so Parcours plus Reste stays equal to Int(Distance).
            Parcours = Parcours + 100
            Reste = Reste - 100
        End While

    End Sub

End Class
End Namespace
