Namespace WindowsApplication1
Public Class Editor
    Private Saved As Boolean
    Private mDataDirectory As String
    Private mDirectoryFile As String
    Public Property DataDirectory() As String
        Get
            Return mDataDirectory
        End Get
        Set(ByVal value As String)
            mDataDirectory = value
        End Set
    End Property
    Public ReadOnly Property DirectoryFile() As String
        Get
            Return mDirectoryFile
        End Get
    End Property
    Private Sub Editor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Application.ProductName & " - Editeur de Secteur Galactique"
        'Ouvrir un fichier Répertoire existant
        mDirectoryFile = ""
        Dim fichier As New OpenFileDialog
        With fichier
            .Title = "Ouvrir un fichier de Répertoire Astrographique"
            .CheckFileExists = False
            .DefaultExt = ".data"
            .Filter = "Tous les fichiers (*.*)|*.*"
            .InitialDirectory = mDataDirectory
            .RestoreDirectory = True
        End With
        Dim DlgResult As DialogResult = fichier.ShowDialog
        If DlgResult = Windows.Forms.DialogResult.OK Then
            mDirectoryFile = fichier.FileName
            'S'il n'existe pas le créer et ne pas l'ouvrir
            If My.Computer.FileSystem.FileExists(mDirectoryFile) = False Then
                ' The new empty file keeps its name, so saving later writes there without a
                ' dialog.
                My.Computer.FileSystem.WriteAllText(mDirectoryFile, "", False)
            Else
                Dim row As String()
                Dim line As String
                Dim Fic As New System.IO.StreamReader(mDirectoryFile, System.Text.Encoding.UTF8)
                Do While Fic.EndOfStream = False
                    'Lecture des données
                    line = Fic.ReadLine & ",0,0,0,0"
                    ' Both comma and semicolon separate fields; with the limit of 8, anything past
                    ' the seventh separator stays in the last piece.
                    row = line.Split(New Char() {","c, ";"c}, 8)
                    ' Only the first pieces, one for each column of the grid, are kept.
                    ReDim Preserve row(Me.DataGrid.ColumnCount - 1)
                    Me.DataGrid.Rows.Add(row)
                Loop
                Fic.Close()
            End If
            Me.StatusLabel.Text = mDirectoryFile
        End If
    End Sub

    Private Sub DataGrid_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGrid.CellValidating
        Dim i As Integer
        'Supprimer l'erreur
        Me.DataGrid.Rows(e.RowIndex).ErrorText = ""
        'Est-ce une nouvelle ligne ?
        If Me.DataGrid.Rows(e.RowIndex).IsNewRow Then Return
        'Vérifier les propriétés
        Select Case e.ColumnIndex
            Case 0   'Systeme
                If e.FormattedValue.ToString = "" Then
                    'interdire la saisie du prochain caractère
                    e.Cancel = True
                    'Message d'erreur
                    Me.DataGrid.Rows(e.RowIndex).ErrorText = "Le nom du Système ne peut être vide"
                ElseIf e.FormattedValue.ToString.IndexOfAny(New Char() {","c, ";"c}) >= 0 Then
                    ' Commas and semicolons separate the fields of the file, so a name cannot hold them.
                    e.Cancel = True
                    Me.DataGrid.Rows(e.RowIndex).ErrorText = "Le nom du Système ne peut contenir ni virgule ni point-virgule"
                End If
            Case 1, 2 'Longitude / Latitude
                ' A failed parse leaves i at 0, so only parsed values can fail the upper bound;
                ' the bound matters because the column accepts six digits, up to 999999.
                If Not (Integer.TryParse(e.FormattedValue.ToString, i) AndAlso i >= 0) Or i > 100000 Then
                    'interdire la saisie du prochain caractère
                    e.Cancel = True
                    'Message d'erreur
                    Me.DataGrid.Rows(e.RowIndex).ErrorText = String.Format("La {0} doit être comprise entre 0 et 100000", IIf(e.ColumnIndex = 1, "Longitude", "Latitude"))
                End If
            Case 3 'Hauteur
                If Not (Integer.TryParse(e.FormattedValue.ToString, i) AndAlso i >= 0) Or i > 10000 Then
                    'interdire la saisie du prochain caractère
                    e.Cancel = True
                    'Message d'erreur
                    Me.DataGrid.Rows(e.RowIndex).ErrorText = "La Hauteur doit être comprise entre 0 et 10000"
                End If
            Case 4   'NT
        End Select
    End Sub

    'Bouton OK 
    Private Sub OkBt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkBt.Click
        'Sauvegarder les données
        SaveData(False)
        'On ferme l'éditeur
        Me.Close()
    End Sub

    'Bouton Annuler
    Private Sub CancelBt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBt.Click
        'On ferme l'éditeur
        Me.Close()
    End Sub

    'fermetur
    Private Sub Editor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Sauvegarder les données (Si ce n'est pas déjà fait !)
        If Me.Saved = False Then SaveData(True)
    End Sub

    'Procedure pour Sauvegarder les données
    Private Sub SaveData(ByVal PromptForSave As Boolean)
        'Regarder s'il ya des données à sauvegarder
        Dim DataToSave As Boolean
        Dim row As DataGridViewRow
        For Each row In Me.DataGrid.Rows
            ' Empty cells hold Nothing, which VB compares equal to "", so only rows with the first
            ' four cells filled trigger a save.
            If row.Cells.Item(0).Value <> "" And row.Cells.Item(1).Value <> "" And row.Cells.Item(2).Value <> "" And row.Cells.Item(3).Value <> "" Then
                DataToSave = True
            End If
        Next row
        If DataToSave = True Then
            If PromptForSave Then
                'Voulez vous sauvegarder les données ?
                Dim msg As MsgBoxResult = MsgBox("Voulez-vous sauvegarder les données saisies ?", _
                                                 MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                                                 Application.ProductName)
                ' Answering No writes nothing and leaves Saved false.
                If msg = MsgBoxResult.No Then Exit Sub
            End If
            Dim sDataToSave As String

            ' Cancelling the dialog leaves without saving.
            Do Until Me.mDirectoryFile <> ""
                Dim fichier As New SaveFileDialog
                With fichier
                    .Title = "Sauvegarder un fichier de Répertoire Astrographique"
                    .CheckFileExists = False
                    .CreatePrompt = True
                    .OverwritePrompt = True
                    .DefaultExt = ".data"
                    .Filter = "Tous les fichiers (*.*)|*.*"
                    .InitialDirectory = mDataDirectory
                    .RestoreDirectory = True
                End With
                Dim DlgResult As DialogResult = fichier.ShowDialog
                If DlgResult = Windows.Forms.DialogResult.OK Then
                    mDirectoryFile = fichier.FileName
                Else
                    Exit Sub
                End If
            Loop

            'Il n'existe pas, le créer ?
            Dim Fic As New System.IO.StreamWriter(Me.mDirectoryFile, False, System.Text.Encoding.UTF8)
            Dim aRow As DataGridViewRow
            Dim aCell As DataGridViewCell
            For Each aRow In Me.DataGrid.Rows
                sDataToSave = ""
                If aRow.IsNewRow = False Then
                    For Each aCell In aRow.Cells
                        ' Each cell keeps its column: one left unset is written as an empty field.
                        If aCell.ColumnIndex > 0 Then sDataToSave &= ","
                        If aCell.Value IsNot Nothing Then
                            'Construire la chaine à écrire dans le fichier
                            sDataToSave &= aCell.Value.ToString
                        End If
                    Next aCell
                End If
                ' Ecrire ligne si la chaine existe. Empty fields at the end are dropped, so the loader
                ' fills them with 0.
                If sDataToSave.Replace(",", "") <> "" Then Fic.WriteLine(sDataToSave.TrimEnd(","c))
            Next aRow
            Fic.Close()
            ' Set only after a write, so closing after Ok does not ask again.
            Me.Saved = True
        End If
    End Sub
End Class
End Namespace
