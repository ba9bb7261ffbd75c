Namespace MyAstrogator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Traveller
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Traveller))
        Me.TravelView = New System.Windows.Forms.ListView()
        Me.TravelHour = New System.Windows.Forms.ColumnHeader()
        Me.TravelEAL = New System.Windows.Forms.ColumnHeader()
        Me.TravelEvent = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'TravelView
        '
        Me.TravelView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TravelHour, Me.TravelEAL, Me.TravelEvent})
        Me.TravelView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TravelView.Location = New System.Drawing.Point(0, 0)
        Me.TravelView.Name = "TravelView"
        Me.TravelView.Size = New System.Drawing.Size(492, 367)
        Me.TravelView.TabIndex = 1
        Me.TravelView.UseCompatibleStateImageBehavior = False
        Me.TravelView.View = System.Windows.Forms.View.Details
        '
        'TravelHour
        '
        Me.TravelHour.Text = "Heure"
        Me.TravelHour.Width = 50
        '
        'TravelEAL
        '
        Me.TravelEAL.Text = "EAL"
        Me.TravelEAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TravelEAL.Width = 50
        '
        'TravelEvent
        '
        Me.TravelEvent.Text = "Evénement"
        Me.TravelEvent.Width = 360
        '
        'Traveller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 367)
        Me.Controls.Add(Me.TravelView)
        Me.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Traveller"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Voyage"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TravelView As System.Windows.Forms.ListView
    Friend WithEvents TravelHour As System.Windows.Forms.ColumnHeader
    Friend WithEvents TravelEAL As System.Windows.Forms.ColumnHeader
    Friend WithEvents TravelEvent As System.Windows.Forms.ColumnHeader
End Class
End Namespace
