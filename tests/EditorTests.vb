Public Class EditorTests
    <Fact>
    Public Sub EditerShowsTheFileSavesItAndOffersToLoadIt()
        Using main = Start()
            Dim file = DataFile("secteur.data", "Sol,10,20" & vbLf & "Vega;1;2;3;4;extra")
            Dim rows As String()() = Nothing
            Press("Open", file)
            WhenShown(Function(f) TypeOf f Is MyAstrogator.Editor,
                      Sub(f)
                          rows = CType(f, MyAstrogator.Editor).DataGrid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString).ToArray()).ToArray()
                          Press("&Ok")
                      End Sub)
            Press("Yes")
            main.EditMenuItem.PerformClick()
            Assert.Equal({({"Sol", "10", "20", "0", "0"}), ({"Vega", "1", "2", "3", "4"})}, rows)
            Assert.Equal({"Sol,10,20,0,0", "Vega,1,2,3,4"}, IO.File.ReadAllLines(file, Text.Encoding.UTF8))
            Assert.Equal({"Sol", "Vega"}, main.DepartCombo.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub EditorChecksEachCellAndAsksBeforeClosingUnsaved()
        Using main = Start()
            Dim file = DataFile("nouveau.data")
            Dim errors As New List(Of String)
            Press("Open", file)
            WhenShown(Function(f) TypeOf f Is MyAstrogator.Editor,
                      Sub(f)
                          Dim grid = CType(f, MyAstrogator.Editor).DataGrid
                          grid.Rows.Add("Sol", "1", "2", "3", "0")
                          For Each c In {(0, ""), (1, "100001"), (2, "-1"), (3, "10001"), (3, "x")}
                              For Each typed In {c.Item2, "5"}
                                  grid.CurrentCell = grid(c.Item1, 0)
                                  grid.BeginEdit(True)
                                  grid.EditingControl.Text = typed
                                  grid.CurrentCell = grid(4, 0)
                                  errors.Add(grid.Rows(0).ErrorText)
                                  grid.EndEdit()
                              Next
                          Next
                          Press("No")
                          Press("&Annuler")
                      End Sub)
            Press("No")
            main.EditMenuItem.PerformClick()
            Assert.Equal({"Le nom du système ne peut pas être vide", "",
                          "La Longitude doit être comprise entre 0 et 100000", "",
                          "La Latitude doit être comprise entre 0 et 100000", "",
                          "La Hauteur doit être comprise entre 0 et 10000", "",
                          "La Hauteur doit être comprise entre 0 et 10000", ""}, errors)
            Assert.Equal("", IO.File.ReadAllText(file))
            Assert.Equal(5, main.DepartCombo.Items.Count)
        End Using
    End Sub
End Class
