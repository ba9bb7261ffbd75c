''' <summary>
''' Opens the system editor through the Edit menu and checks what it reads, validates and saves.
''' Each test queues its answers before the menu click: a file name for the Open dialog, actions on
''' the editor and clicks on the boxes that follow. The menu click opens the editor modally and
''' returns only once the queued timers have closed everything. TypeCell puts a value in a grid cell
''' and moves off it so that the row's error text can be read.
''' </summary>
Public Class EditorTests
    ''' <summary>Types text into a cell of grid and leaves it, and returns the error that its row shows then.</summary>
    Private Function TypeCell(grid As DataGridView, column As Integer, row As Integer, text As String) As String
        grid.CurrentCell = grid(column, row)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        ' Moving to column 4 leaves the edited cell, and leaving is what runs its check, so column
        ' must differ from 4.
        grid.CurrentCell = grid(4, row)
        ' Read before EndEdit, while the row still shows the message for the typed value.
        TypeCell = grid.Rows(row).ErrorText
        grid.EndEdit()
    End Function

    <Fact>
    Public Sub EditerShowsTheFileSavesItAndOffersToLoadIt()
        Using main = Start()
            Dim file = DataFile("secteur.data", "Sol,10,20" & vbLf & "Vega;1;2;3;4;extra")
            Dim rows As String()() = Nothing
            Press("Open", file)
            WhenShown(Function(f) TypeOf f Is MyAstrogator.Editor,
                      Sub(f)
                          ' Captured before Rigel is added, skipping the grid's empty new row.
                          rows = CType(f, MyAstrogator.Editor).DataGrid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString).ToArray()).ToArray()
                          ' A cell left unset keeps its place in the saved line.
                          CType(f, MyAstrogator.Editor).DataGrid.Rows.Add("Rigel", Nothing, "5", "6")
                          Press("&Ok")
                      End Sub)
            Press("Yes")
            main.EditMenuItem.PerformClick()
            Assert.Equal({({"Sol", "10", "20", "0", "0"}), ({"Vega", "1", "2", "3", "4"})}, rows)
            ' Every line is saved with commas; Rigel's unset cell gives the empty second field,
            ' and its line keeps only its four cells.
            Assert.Equal({"Sol,10,20,0,0", "Vega,1,2,3,4", "Rigel,,5,6"}, IO.File.ReadAllLines(file, Text.Encoding.UTF8))
            Assert.Equal({"Sol", "Vega", "Rigel"}, main.DepartCombo.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub EditorChecksEachCellAndAsksBeforeClosingUnsaved()
        Using main = Start()
            ' Without lines the file is deleted, so the editor starts with no rows.
            Dim file = DataFile("nouveau.data")
            Dim errors As New List(Of String)
            Press("Open", file)
            WhenShown(Function(f) TypeOf f Is MyAstrogator.Editor,
                      Sub(f)
                          Dim grid = CType(f, MyAstrogator.Editor).DataGrid
                          grid.Rows.Add("Sol", "1", "2", "3", "0")
                          ' Each bad value is followed by "5", so errors alternates a message with
                          ' the empty text that a valid value leaves; "x" in the height column
                          ' gets the range message too.
                          For Each c In {(0, ""), (0, "Sol;Bis"), (1, "100001"), (2, "-1"), (3, "10001"), (3, "x")}
                              For Each typed In {c.Item2, "5"}
                                  errors.Add(TypeCell(grid, c.Item1, 0, typed))
                              Next
                          Next
                          ' Queued before Annuler, this No answers the question about closing with
                          ' unsaved rows, so nothing is written.
                          Press("No")
                          Press("&Annuler")
                      End Sub)
            Press("No")
            main.EditMenuItem.PerformClick()
            Assert.Equal({"Le nom du système ne peut pas être vide", "",
                          "Le nom du système ne peut contenir ni virgule ni point-virgule", "",
                          "La Longitude doit être comprise entre 0 et 100000", "",
                          "La Latitude doit être comprise entre 0 et 100000", "",
                          "La Hauteur doit être comprise entre 0 et 10000", "",
                          "La Hauteur doit être comprise entre 0 et 10000", ""}, errors)
            Assert.Equal("", IO.File.ReadAllText(file))
            ' Still the five systems of the default file, because the second No declined loading.
            Assert.Equal(5, main.DepartCombo.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub EarlierEditorKeepsEachValueInItsColumn()
        Using main = Shown(New WindowsApplication1.Main())
            Dim file = DataFile("ancien.data", "Sol,10,20")
            Dim errors As New List(Of String)
            Press("Open", file)
            WhenShown(Function(f) TypeOf f Is WindowsApplication1.Editor,
                      Sub(f)
                          Dim grid = CType(f, WindowsApplication1.Editor).DataGrid
                          ' Rigel becomes row 1, below Sol.
                          grid.Rows.Add("Rigel", Nothing, "5", "6")
                          For Each typed In {"Rigel, B", "Rigel B"}
                              errors.Add(TypeCell(grid, 0, 1, typed))
                          Next
                          Press("&Ok")
                      End Sub)
            Press("Yes")
            main.EditMenuItem.PerformClick()
            Assert.Equal({"Le nom du Système ne peut contenir ni virgule ni point-virgule", ""}, errors)
            ' Sol is padded to five fields here too, and the name retyped without its comma is
            ' saved as typed.
            Assert.Equal({"Sol,10,20,0,0", "Rigel B,,5,6"}, IO.File.ReadAllLines(file, Text.Encoding.UTF8))
            Assert.Equal({"Sol", "Rigel B"}, main.DepartCombo.Items.Cast(Of String))
        End Using
    End Sub
End Class
