' Lets the user pick a directory file of star systems, loads its lines into a grid for editing and
' writes the grid back to that file. Loading happens once when the form opens and sets the path
' that saving reuses; if no file was chosen, saving asks for one. Cell checks keep names free of
' the field separators and numbers within range, so saved lines split again cleanly on the next
' load. Every close passes through FormClosing, which may offer to save unless a save already
' succeeded.
Imports System.IO
Imports System.Text

Namespace MyAstrogator
Public Class Editor
    ''' <summary>
    ''' Set only after saveData has written the file; once True, FormClosing no longer asks to save.
    ''' </summary>
    Private gridSaved As Boolean

    Private pDataDirectory As String
    Public Property DataDirectory() As String
        Get
            Return pDataDirectory
        End Get
        Set(ByVal value As String)
            pDataDirectory = value
        End Set
    End Property

    ''' <summary>
    ''' Stays empty when the open dialog is cancelled, which makes saveData ask for a path before
    ''' writing.
    ''' </summary>
    Private pDirectoryFile As String
    Public ReadOnly Property DirectoryFile() As String
        Get
            Return pDirectoryFile
        End Get
    End Property

    Private Sub Editor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = Application.ProductName & " - Editeur de Secteur Galactique"
        pDirectoryFile = ""

        ' CheckFileExists is off so a new name can be typed; such a file is created empty below.
        Dim openFileDialog1 As New OpenFileDialog()
        With openFileDialog1
            .Title = "Ouvrir un fichier de Répertoire Astrographique"
            .CheckFileExists = False
            .DefaultExt = ".data"
            .Filter = "Tous les fichiers (*.*)|*.*"
            .InitialDirectory = pDataDirectory
            .RestoreDirectory = True
        End With

        Dim rep As DialogResult = openFileDialog1.ShowDialog()
        If rep = Windows.Forms.DialogResult.OK Then
            pDirectoryFile = openFileDialog1.FileName
            If My.Computer.FileSystem.FileExists(pDirectoryFile) = False Then
                My.Computer.FileSystem.WriteAllText(pDirectoryFile, "", False)
            Else
                Dim sr As New StreamReader(pDirectoryFile, System.Text.Encoding.UTF8)
                Dim directory_line As String
                While sr.EndOfStream = False
                    ' The padded zeros fill missing trailing fields: the saved line "Sol,10,20,5"
                    ' becomes "Sol,10,20,5,0,0,0,0" and, in a five-column grid, loads as Sol, 10,
                    ' 20, 5, 0.
                    directory_line = sr.ReadLine & ",0,0,0,0"
                    ' Commas and semicolons both separate fields. At most 8 pieces are made, and
                    ' only the first ones, one for each column of the grid, are kept.
                    Dim results As String() = directory_line.Split(",;".ToCharArray(), Main.DirectoryDataFields)
                    ' When there are fewer pieces than columns, ReDim pads with Nothing, so
                    ' Rows.Add gets exactly one value per column.
                    ReDim Preserve results(DataGrid.ColumnCount - 1)
                    DataGrid.Rows.Add(results)
                End While
                sr.Close()
            End If
            StatusLabel.Text = pDirectoryFile
        End If
    End Sub

    Private Sub DataGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGrid.CellValidating
        ' Cleared first so that a corrected value removes the row's earlier error.
        DataGrid.Rows(e.RowIndex).ErrorText = ""

        ' The placeholder row is not checked, so leaving it empty does not lock the user in the
        ' cell.
        If DataGrid.Rows(e.RowIndex).IsNewRow Then Return

        Select Case e.ColumnIndex
            Case 0
                If e.FormattedValue.ToString = "" Then
                    e.Cancel = True
                    DataGrid.Rows(e.RowIndex).ErrorText = "Le nom du système ne peut pas être vide"
                ElseIf e.FormattedValue.ToString.IndexOfAny(",;".ToCharArray()) >= 0 Then
                    ' Commas and semicolons separate the fields of the file, so a name cannot hold them.
                    e.Cancel = True
                    DataGrid.Rows(e.RowIndex).ErrorText = "Le nom du système ne peut contenir ni virgule ni point-virgule"
                End If

            Case 3
                Dim value As Integer
                ' Cancel keeps focus in the cell until the text parses as an integer from 0 to
                ' 10000 inclusive.
                If Not Integer.TryParse(e.FormattedValue.ToString, value) OrElse value < 0 Or value > 10000 Then
                    e.Cancel = True
                    DataGrid.Rows(e.RowIndex).ErrorText = "La Hauteur doit être comprise entre 0 et 10000"
                End If

            ' Column 4 is accepted without any check.
            Case 4

            ' Columns 1 and 2, and any beyond 4, must be integers from 0 to 100000; the message
            ' says Longitude only for column 1 and Latitude for every other.
            Case Else
                Dim value As Integer
                If Not Integer.TryParse(e.FormattedValue.ToString, value) OrElse value < 0 Or value > 100000 Then
                    e.Cancel = True
                    DataGrid.Rows(e.RowIndex).ErrorText = _
                        String.Format("La {0} doit être comprise entre 0 et 100000", IIf(e.ColumnIndex = 1, "Longitude", "Latitude"))
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Saves without asking; if nothing was written, because no row was complete or the save dialog
    ''' was cancelled, gridSaved stays False and the close below asks again.
    ''' </summary>
    Private Sub OkBt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkBt.Click
        saveData(False)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing still runs FormClosing, so entered data is offered for saving.
    ''' </summary>
    Private Sub CancelBt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelBt.Click
        Me.Close()
    End Sub

    Private Sub Editor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not gridSaved Then saveData(True)
    End Sub

    ''' <summary>
    ''' promptForSave is True only when called from FormClosing; answering No there leaves the file
    ''' unchanged.
    ''' </summary>
    Private Sub saveData(ByVal promptForSave As Boolean)
        Dim hasData As Boolean
        ' A row counts only when its first four cells all hold a value; without such a row nothing
        ' is asked or saved.
        For Each dr As DataGridViewRow In DataGrid.Rows
            If dr.Cells(0).Value <> "" And dr.Cells(1).Value <> "" And dr.Cells(2).Value <> "" And dr.Cells(3).Value <> "" Then
                hasData = True
            End If
        Next

        If hasData Then
            If promptForSave Then
                Dim ret As MsgBoxResult = MsgBox("Voulez-vous sauvegarder les données saisies ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Application.ProductName)
                If ret = MsgBoxResult.No Then
                    Return
                End If
            End If

            ' Empty only when the open dialog was cancelled. Cancelling the save dialog too leaves
            ' without saving.
            While pDirectoryFile = ""
                Dim saveFileDialog1 As New SaveFileDialog()
                With saveFileDialog1
                    .Title = "Sauvegarder un fichier de Répertoire Astrographique"
                    .CheckFileExists = False
                    .CreatePrompt = True
                    .OverwritePrompt = True
                    .DefaultExt = ".data"
                    .Filter = "Tous les fichiers (*.*)|*.*"
                    .InitialDirectory = pDataDirectory
                    .RestoreDirectory = True
                End With

                Dim rep As DialogResult = saveFileDialog1.ShowDialog()
                If rep = Windows.Forms.DialogResult.OK Then
                    pDirectoryFile = saveFileDialog1.FileName
                Else
                    Return
                End If
            End While

            ' The file is rewritten whole from the grid, in UTF-8 as the loader reads it.
            Dim sw As New StreamWriter(pDirectoryFile, False, System.Text.Encoding.UTF8)
            For Each dr As DataGridViewRow In DataGrid.Rows
                Dim row As String = ""
                ' The placeholder row leaves row empty, so the check below skips it.
                If Not dr.IsNewRow Then
                    For Each cl As DataGridViewCell In dr.Cells
                        ' Each cell keeps its column: one left unset is written as an empty field.
                        If cl.ColumnIndex > 0 Then row &= ","
                        If Not cl.Value Is Nothing Then
                            row &= cl.Value.ToString
                        End If
                    Next
                End If
                ' Rows with no values are not written. Empty fields at the end are dropped, so the
                ' loader fills them with 0.
                If row.Replace(",", "") <> "" Then
                    sw.WriteLine(row.TrimEnd(","c))
                End If
            Next
            sw.Close()
            gridSaved = True
        End If
    End Sub

End Class
End Namespace
