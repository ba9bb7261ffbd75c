<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Writes the data files where the program reads them, starts its main window, and answers the
''' modal boxes that it opens, as a user would.
''' </summary>
Friend Module Helpers
    Friend ReadOnly DataDirectory As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), Application.ProductName)

    Friend Const Systems = "<Nord>" & vbLf & "Alpha,10,10,10,5" & vbLf & "Beta,13,14,10,2" & vbLf & "Gamma,1000,10,10" & vbLf & "Delta;10;10"
    Friend Const Ships = "Lent,1,50" & vbLf & "Frégate+,3000,7" & vbLf & "Nom seul" & vbLf & "Bizarre,x,y"

    Friend Function DataFile(name As String, Optional lines As String = Nothing) As String
        Directory.CreateDirectory(DataDirectory)
        Dim file = Path.Combine(DataDirectory, name)
        If lines Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, lines)
        Return file
    End Function

    Friend Function Start(Optional systems As String = Helpers.Systems, Optional ships As String = Helpers.Ships) As MyAstrogator.Main
        DataFile("default.data", systems)
        DataFile("vaisseaux.data", ships)
        Return Shown(New MyAstrogator.Main())
    End Function

    Friend Function Shown(Of T As Form)(form As T) As T
        RemoveHandler Application.ThreadException, AddressOf Rethrow
        AddHandler Application.ThreadException, AddressOf Rethrow
        form.Show()
        Return form
    End Function

    ''' <summary>An error in the program fails the test instead of opening Mono's error box.</summary>
    Private Sub Rethrow(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Throw e.Exception
    End Sub

    ''' <summary>Types the six coordinates, leaves the boxes as the user would, and asks for Calcul.</summary>
    Friend Sub Calcul(main As MyAstrogator.Main, departure As String, arrival As String)
        Dim boxes = {main.Longitude1, main.Latitude1, main.Hauteur1, main.Longitude2, main.Latitude2, main.Hauteur2}
        Dim values = (departure & "," & arrival).Split(","c)
        For i = 0 To 5
            Type(main, boxes(i), values(i))
        Next
        main.CalculBt.PerformClick()
    End Sub

    ''' <summary>Types text into box and leaves it, so that it is validated.</summary>
    Friend Sub Type(main As MyAstrogator.Main, box As Control, text As String)
        main.ActiveControl = box
        box.Text = text
        main.ActiveControl = main.CalculBt
    End Sub

    ''' <summary>Once the topmost modal box passes found, does act to it.</summary>
    Friend Sub WhenShown(found As Func(Of Form, Boolean), act As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If box Is Nothing OrElse Not found(box) Then Return
                                   timer.Stop()
                                   act(box)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Presses the button of the next modal box that has it, after typing fileName into a file dialog.</summary>
    Friend Sub Press(caption As String, Optional fileName As String = Nothing)
        WhenShown(Function(f) f.Controls.OfType(Of Button).Any(Function(b) b.Text = caption),
                  Sub(f)
                      If fileName IsNot Nothing Then f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                      f.Controls.OfType(Of Button).First(Function(b) b.Text = caption).PerformClick()
                  End Sub)
    End Sub
End Module
