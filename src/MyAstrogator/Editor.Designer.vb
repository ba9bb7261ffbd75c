Namespace MyAstrogator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor))
        Me.DataGrid = New System.Windows.Forms.DataGridView()
        Me.Systeme = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Longitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Latitude = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hauteur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NT = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.OkBt = New System.Windows.Forms.Button()
        Me.CancelBt = New System.Windows.Forms.Button()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGrid
        '
        Me.DataGrid.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Systeme, Me.Longitude, Me.Latitude, Me.Hauteur, Me.NT})
        Me.DataGrid.Location = New System.Drawing.Point(0, 0)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.RowHeadersWidth = 40
        Me.DataGrid.RowTemplate.Height = 24
        Me.DataGrid.Size = New System.Drawing.Size(542, 298)
        Me.DataGrid.TabIndex = 0
        '
        'Systeme
        '
        Me.Systeme.HeaderText = "Système"
        Me.Systeme.MaxInputLength = 250
        Me.Systeme.Name = "Systeme"
        Me.Systeme.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Systeme.Width = 180
        '
        'Longitude
        '
        Me.Longitude.HeaderText = "Longitude"
        Me.Longitude.MaxInputLength = 6
        Me.Longitude.Name = "Longitude"
        Me.Longitude.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Longitude.Width = 80
        '
        'Latitude
        '
        Me.Latitude.HeaderText = "Latitude"
        Me.Latitude.MaxInputLength = 6
        Me.Latitude.Name = "Latitude"
        Me.Latitude.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Latitude.Width = 80
        '
        'Hauteur
        '
        Me.Hauteur.HeaderText = "Hauteur"
        Me.Hauteur.MaxInputLength = 6
        Me.Hauteur.Name = "Hauteur"
        Me.Hauteur.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Hauteur.Width = 80
        '
        'NT
        '
        Me.NT.HeaderText = "NT"
        Me.NT.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6"})
        Me.NT.Name = "NT"
        Me.NT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NT.Width = 50
        '
        'OkBt
        '
        Me.OkBt.Location = New System.Drawing.Point(344, 304)
        Me.OkBt.Name = "OkBt"
        Me.OkBt.Size = New System.Drawing.Size(90, 27)
        Me.OkBt.TabIndex = 1
        Me.OkBt.Text = "&Ok"
        Me.OkBt.UseVisualStyleBackColor = True
        '
        'CancelBt
        '
        Me.CancelBt.Location = New System.Drawing.Point(440, 304)
        Me.CancelBt.Name = "CancelBt"
        Me.CancelBt.Size = New System.Drawing.Size(90, 27)
        Me.CancelBt.TabIndex = 2
        Me.CancelBt.Text = "&Annuler"
        Me.CancelBt.UseVisualStyleBackColor = True
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 345)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 12, 0)
        Me.StatusStrip.Size = New System.Drawing.Size(542, 22)
        Me.StatusStrip.TabIndex = 3
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoToolTip = True
        Me.StatusLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(529, 17)
        Me.StatusLabel.Spring = True
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StatusLabel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'Editor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(542, 367)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.CancelBt)
        Me.Controls.Add(Me.OkBt)
        Me.Controls.Add(Me.DataGrid)
        Me.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Editor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Editeur de Répertoire Astrographique"
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents OkBt As System.Windows.Forms.Button
    Friend WithEvents CancelBt As System.Windows.Forms.Button
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Systeme As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Longitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Latitude As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hauteur As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NT As System.Windows.Forms.DataGridViewComboBoxColumn

End Class
End Namespace
