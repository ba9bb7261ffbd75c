Namespace WindowsApplication1
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.DepartCombo = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Hauteur1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Latitude1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Longitude1 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ArriveeCombo = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Hauteur2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Latitude2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Longitude2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.DistanceLbl = New System.Windows.Forms.Label
        Me.CalculBt = New System.Windows.Forms.Button
        Me.StarshipList = New System.Windows.Forms.ComboBox
        Me.StarshipFrame = New System.Windows.Forms.GroupBox
        Me.Curve = New System.Windows.Forms.CheckBox
        Me.TravelBt = New System.Windows.Forms.Button
        Me.UnknownCoeff = New System.Windows.Forms.NumericUpDown
        Me.UnknownRoute = New System.Windows.Forms.CheckBox
        Me.StarshipPanel = New System.Windows.Forms.Panel
        Me.VTL = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.DureeLbl = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.QuitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CurveCoeff = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.StarshipFrame.SuspendLayout()
        CType(Me.UnknownCoeff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StarshipPanel.SuspendLayout()
        CType(Me.VTL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.CurveCoeff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.DepartCombo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Hauteur1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Latitude1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Longitude1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(435, 67)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Départ "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Système :"
        '
        'DepartCombo
        '
        Me.DepartCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DepartCombo.FormattingEnabled = True
        Me.DepartCombo.Location = New System.Drawing.Point(11, 37)
        Me.DepartCombo.Name = "DepartCombo"
        Me.DepartCombo.Size = New System.Drawing.Size(160, 21)
        Me.DepartCombo.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(347, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Hauteur :"
        '
        'Hauteur1
        '
        Me.Hauteur1.Location = New System.Drawing.Point(350, 37)
        Me.Hauteur1.MaxLength = 6
        Me.Hauteur1.Name = "Hauteur1"
        Me.Hauteur1.Size = New System.Drawing.Size(74, 21)
        Me.Hauteur1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(264, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Latitude :"
        '
        'Latitude1
        '
        Me.Latitude1.Location = New System.Drawing.Point(267, 37)
        Me.Latitude1.MaxLength = 6
        Me.Latitude1.Name = "Latitude1"
        Me.Latitude1.Size = New System.Drawing.Size(77, 21)
        Me.Latitude1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(182, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Longitude :"
        '
        'Longitude1
        '
        Me.Longitude1.Location = New System.Drawing.Point(185, 37)
        Me.Longitude1.MaxLength = 6
        Me.Longitude1.Name = "Longitude1"
        Me.Longitude1.Size = New System.Drawing.Size(76, 21)
        Me.Longitude1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.ArriveeCombo)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Hauteur2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Latitude2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Longitude2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 97)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(435, 77)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Arrivée "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Système :"
        '
        'ArriveeCombo
        '
        Me.ArriveeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ArriveeCombo.FormattingEnabled = True
        Me.ArriveeCombo.Location = New System.Drawing.Point(11, 47)
        Me.ArriveeCombo.Name = "ArriveeCombo"
        Me.ArriveeCombo.Size = New System.Drawing.Size(160, 21)
        Me.ArriveeCombo.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(347, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Hauteur :"
        '
        'Hauteur2
        '
        Me.Hauteur2.Location = New System.Drawing.Point(350, 47)
        Me.Hauteur2.MaxLength = 6
        Me.Hauteur2.Name = "Hauteur2"
        Me.Hauteur2.Size = New System.Drawing.Size(74, 21)
        Me.Hauteur2.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(264, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Latitude :"
        '
        'Latitude2
        '
        Me.Latitude2.Location = New System.Drawing.Point(267, 47)
        Me.Latitude2.MaxLength = 6
        Me.Latitude2.Name = "Latitude2"
        Me.Latitude2.Size = New System.Drawing.Size(77, 21)
        Me.Latitude2.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(182, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Longitude :"
        '
        'Longitude2
        '
        Me.Longitude2.Location = New System.Drawing.Point(185, 47)
        Me.Longitude2.MaxLength = 6
        Me.Longitude2.Name = "Longitude2"
        Me.Longitude2.Size = New System.Drawing.Size(76, 21)
        Me.Longitude2.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 272)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 19)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Distance :"
        '
        'DistanceLbl
        '
        Me.DistanceLbl.AutoSize = True
        Me.DistanceLbl.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistanceLbl.Location = New System.Drawing.Point(115, 272)
        Me.DistanceLbl.Name = "DistanceLbl"
        Me.DistanceLbl.Size = New System.Drawing.Size(14, 19)
        Me.DistanceLbl.TabIndex = 3
        Me.DistanceLbl.Text = " "
        '
        'CalculBt
        '
        Me.CalculBt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalculBt.Location = New System.Drawing.Point(301, 15)
        Me.CalculBt.Name = "CalculBt"
        Me.CalculBt.Size = New System.Drawing.Size(123, 29)
        Me.CalculBt.TabIndex = 0
        Me.CalculBt.Text = "Calcul"
        Me.CalculBt.UseVisualStyleBackColor = True
        '
        'StarshipList
        '
        Me.StarshipList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StarshipList.FormattingEnabled = True
        Me.StarshipList.Location = New System.Drawing.Point(5, 3)
        Me.StarshipList.Name = "StarshipList"
        Me.StarshipList.Size = New System.Drawing.Size(160, 21)
        Me.StarshipList.TabIndex = 0
        '
        'StarshipFrame
        '
        Me.StarshipFrame.Controls.Add(Me.CurveCoeff)
        Me.StarshipFrame.Controls.Add(Me.Curve)
        Me.StarshipFrame.Controls.Add(Me.TravelBt)
        Me.StarshipFrame.Controls.Add(Me.UnknownCoeff)
        Me.StarshipFrame.Controls.Add(Me.UnknownRoute)
        Me.StarshipFrame.Controls.Add(Me.StarshipPanel)
        Me.StarshipFrame.Controls.Add(Me.CalculBt)
        Me.StarshipFrame.Location = New System.Drawing.Point(12, 180)
        Me.StarshipFrame.Name = "StarshipFrame"
        Me.StarshipFrame.Size = New System.Drawing.Size(435, 80)
        Me.StarshipFrame.TabIndex = 3
        Me.StarshipFrame.TabStop = False
        Me.StarshipFrame.Text = " Vaisseau : "
        '
        'Curve
        '
        Me.Curve.AutoSize = True
        Me.Curve.Location = New System.Drawing.Point(184, 51)
        Me.Curve.Name = "Curve"
        Me.Curve.Size = New System.Drawing.Size(59, 17)
        Me.Curve.TabIndex = 3
        Me.Curve.Text = "Détour"
        Me.Curve.UseVisualStyleBackColor = True
        '
        'TravelBt
        '
        Me.TravelBt.Enabled = False
        Me.TravelBt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TravelBt.Location = New System.Drawing.Point(301, 46)
        Me.TravelBt.Name = "TravelBt"
        Me.TravelBt.Size = New System.Drawing.Size(123, 29)
        Me.TravelBt.TabIndex = 2
        Me.TravelBt.Text = "Voyage"
        Me.TravelBt.UseVisualStyleBackColor = True
        '
        'UnknownCoeff
        '
        Me.UnknownCoeff.DecimalPlaces = 2
        Me.UnknownCoeff.Enabled = False
        Me.UnknownCoeff.Increment = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.UnknownCoeff.Location = New System.Drawing.Point(121, 49)
        Me.UnknownCoeff.Name = "UnknownCoeff"
        Me.UnknownCoeff.Size = New System.Drawing.Size(50, 21)
        Me.UnknownCoeff.TabIndex = 1
        Me.UnknownCoeff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnknownRoute
        '
        Me.UnknownRoute.AutoSize = True
        Me.UnknownRoute.Location = New System.Drawing.Point(11, 51)
        Me.UnknownRoute.Name = "UnknownRoute"
        Me.UnknownRoute.Size = New System.Drawing.Size(101, 17)
        Me.UnknownRoute.TabIndex = 0
        Me.UnknownRoute.Text = "Route inconnue"
        Me.UnknownRoute.UseVisualStyleBackColor = True
        '
        'StarshipPanel
        '
        Me.StarshipPanel.Controls.Add(Me.VTL)
        Me.StarshipPanel.Controls.Add(Me.Label10)
        Me.StarshipPanel.Controls.Add(Me.StarshipList)
        Me.StarshipPanel.Location = New System.Drawing.Point(6, 15)
        Me.StarshipPanel.Name = "StarshipPanel"
        Me.StarshipPanel.Size = New System.Drawing.Size(289, 29)
        Me.StarshipPanel.TabIndex = 0
        '
        'VTL
        '
        Me.VTL.Location = New System.Drawing.Point(179, 3)
        Me.VTL.Name = "VTL"
        Me.VTL.Size = New System.Drawing.Size(50, 21)
        Me.VTL.TabIndex = 1
        Me.VTL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(235, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "EAL/h"
        '
        'DureeLbl
        '
        Me.DureeLbl.AutoSize = True
        Me.DureeLbl.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DureeLbl.Location = New System.Drawing.Point(115, 304)
        Me.DureeLbl.Name = "DureeLbl"
        Me.DureeLbl.Size = New System.Drawing.Size(14, 19)
        Me.DureeLbl.TabIndex = 10
        Me.DureeLbl.Text = " "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 304)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 19)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Durée :"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.HelpMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(459, 24)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadMenuItem, Me.EditMenuItem, Me.ToolStripSeparator2, Me.QuitMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(50, 20)
        Me.FileMenu.Text = "&Fichier"
        '
        'LoadMenuItem
        '
        Me.LoadMenuItem.Name = "LoadMenuItem"
        Me.LoadMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.LoadMenuItem.Text = "&Ouvrir..."
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = "EditMenuItem"
        Me.EditMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.EditMenuItem.Text = "&Editer..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(113, 6)
        '
        'QuitMenuItem
        '
        Me.QuitMenuItem.Name = "QuitMenuItem"
        Me.QuitMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.QuitMenuItem.Text = "&Quitter"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(24, 20)
        Me.HelpMenu.Text = "&?"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.AboutMenuItem.Text = "&A propos..."
        '
        'CurveCoeff
        '
        Me.CurveCoeff.DecimalPlaces = 2
        Me.CurveCoeff.Enabled = False
        Me.CurveCoeff.Increment = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.CurveCoeff.Location = New System.Drawing.Point(244, 50)
        Me.CurveCoeff.Name = "CurveCoeff"
        Me.CurveCoeff.Size = New System.Drawing.Size(50, 21)
        Me.CurveCoeff.TabIndex = 4
        Me.CurveCoeff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(459, 329)
        Me.Controls.Add(Me.DureeLbl)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.StarshipFrame)
        Me.Controls.Add(Me.DistanceLbl)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mon Astrogateur"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.StarshipFrame.ResumeLayout(False)
        Me.StarshipFrame.PerformLayout()
        CType(Me.UnknownCoeff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StarshipPanel.ResumeLayout(False)
        Me.StarshipPanel.PerformLayout()
        CType(Me.VTL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.CurveCoeff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Longitude1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Hauteur1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Latitude1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Hauteur2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Latitude2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Longitude2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DistanceLbl As System.Windows.Forms.Label
    Friend WithEvents CalculBt As System.Windows.Forms.Button
    Friend WithEvents DepartCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ArriveeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents StarshipList As System.Windows.Forms.ComboBox
    Friend WithEvents StarshipFrame As System.Windows.Forms.GroupBox
    Friend WithEvents StarshipPanel As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VTL As System.Windows.Forms.NumericUpDown
    Friend WithEvents DureeLbl As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UnknownRoute As System.Windows.Forms.CheckBox
    Friend WithEvents UnknownCoeff As System.Windows.Forms.NumericUpDown
    Friend WithEvents TravelBt As System.Windows.Forms.Button
    Friend WithEvents Curve As System.Windows.Forms.CheckBox
    Friend WithEvents CurveCoeff As System.Windows.Forms.NumericUpDown

End Class
End Namespace
