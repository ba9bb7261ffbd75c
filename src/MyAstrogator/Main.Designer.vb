Namespace MyAstrogator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DepartCombo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Hauteur1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Latitude1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Longitude1 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ArriveeCombo = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Hauteur2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Latitude2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Longitude2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DistanceLbl = New System.Windows.Forms.Label()
        Me.CalculBt = New System.Windows.Forms.Button()
        Me.StarshipList = New System.Windows.Forms.ComboBox()
        Me.StarshipFrame = New System.Windows.Forms.GroupBox()
        Me.CurveCoeff = New System.Windows.Forms.NumericUpDown()
        Me.Curve = New System.Windows.Forms.CheckBox()
        Me.TravelBt = New System.Windows.Forms.Button()
        Me.UnknownCoeff = New System.Windows.Forms.NumericUpDown()
        Me.UnknownRoute = New System.Windows.Forms.CheckBox()
        Me.StarshipPanel = New System.Windows.Forms.Panel()
        Me.Cost = New System.Windows.Forms.TextBox()
        Me.VTL = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DureeLbl = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.AmatLbl = New System.Windows.Forms.Label()
        Me.CoutLbl = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.StarshipFrame.SuspendLayout()
        CType(Me.CurveCoeff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnknownCoeff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StarshipPanel.SuspendLayout()
        CType(Me.VTL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.GroupBox1.Location = New System.Drawing.Point(10, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 82)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Départ "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 19)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Système :"
        '
        'DepartCombo
        '
        Me.DepartCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DepartCombo.FormattingEnabled = True
        Me.DepartCombo.Location = New System.Drawing.Point(10, 47)
        Me.DepartCombo.Name = "DepartCombo"
        Me.DepartCombo.Size = New System.Drawing.Size(220, 25)
        Me.DepartCombo.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(395, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 19)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Hauteur :"
        '
        'Hauteur1
        '
        Me.Hauteur1.Location = New System.Drawing.Point(399, 47)
        Me.Hauteur1.MaxLength = 6
        Me.Hauteur1.Name = "Hauteur1"
        Me.Hauteur1.Size = New System.Drawing.Size(75, 25)
        Me.Hauteur1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(314, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Latitude :"
        '
        'Latitude1
        '
        Me.Latitude1.Location = New System.Drawing.Point(317, 47)
        Me.Latitude1.MaxLength = 6
        Me.Latitude1.Name = "Latitude1"
        Me.Latitude1.Size = New System.Drawing.Size(75, 25)
        Me.Latitude1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(233, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Longitude :"
        '
        'Longitude1
        '
        Me.Longitude1.Location = New System.Drawing.Point(236, 47)
        Me.Longitude1.MaxLength = 6
        Me.Longitude1.Name = "Longitude1"
        Me.Longitude1.Size = New System.Drawing.Size(75, 25)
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
        Me.GroupBox2.Location = New System.Drawing.Point(10, 113)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(480, 85)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Arrivée "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 19)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Système :"
        '
        'ArriveeCombo
        '
        Me.ArriveeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ArriveeCombo.FormattingEnabled = True
        Me.ArriveeCombo.Location = New System.Drawing.Point(10, 47)
        Me.ArriveeCombo.Name = "ArriveeCombo"
        Me.ArriveeCombo.Size = New System.Drawing.Size(220, 25)
        Me.ArriveeCombo.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(395, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 19)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Hauteur :"
        '
        'Hauteur2
        '
        Me.Hauteur2.Location = New System.Drawing.Point(399, 48)
        Me.Hauteur2.MaxLength = 6
        Me.Hauteur2.Name = "Hauteur2"
        Me.Hauteur2.Size = New System.Drawing.Size(75, 25)
        Me.Hauteur2.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(314, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 19)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Latitude :"
        '
        'Latitude2
        '
        Me.Latitude2.Location = New System.Drawing.Point(317, 47)
        Me.Latitude2.MaxLength = 6
        Me.Latitude2.Name = "Latitude2"
        Me.Latitude2.Size = New System.Drawing.Size(75, 25)
        Me.Latitude2.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(233, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 19)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Longitude :"
        '
        'Longitude2
        '
        Me.Longitude2.Location = New System.Drawing.Point(236, 47)
        Me.Longitude2.MaxLength = 6
        Me.Longitude2.Name = "Longitude2"
        Me.Longitude2.Size = New System.Drawing.Size(75, 25)
        Me.Longitude2.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 300)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 28)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Distance :"
        '
        'DistanceLbl
        '
        Me.DistanceLbl.AutoSize = True
        Me.DistanceLbl.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DistanceLbl.Location = New System.Drawing.Point(127, 303)
        Me.DistanceLbl.Name = "DistanceLbl"
        Me.DistanceLbl.Size = New System.Drawing.Size(16, 24)
        Me.DistanceLbl.TabIndex = 3
        Me.DistanceLbl.Text = " "
        '
        'CalculBt
        '
        Me.CalculBt.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalculBt.Location = New System.Drawing.Point(354, 13)
        Me.CalculBt.Name = "CalculBt"
        Me.CalculBt.Size = New System.Drawing.Size(120, 32)
        Me.CalculBt.TabIndex = 0
        Me.CalculBt.Text = "Calcul"
        Me.CalculBt.UseVisualStyleBackColor = True
        '
        'StarshipList
        '
        Me.StarshipList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StarshipList.FormattingEnabled = True
        Me.StarshipList.Location = New System.Drawing.Point(5, 5)
        Me.StarshipList.Name = "StarshipList"
        Me.StarshipList.Size = New System.Drawing.Size(140, 25)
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
        Me.StarshipFrame.Location = New System.Drawing.Point(10, 204)
        Me.StarshipFrame.Name = "StarshipFrame"
        Me.StarshipFrame.Size = New System.Drawing.Size(480, 92)
        Me.StarshipFrame.TabIndex = 3
        Me.StarshipFrame.TabStop = False
        Me.StarshipFrame.Text = " Vaisseau : "
        '
        'CurveCoeff
        '
        Me.CurveCoeff.DecimalPlaces = 2
        Me.CurveCoeff.Enabled = False
        Me.CurveCoeff.Increment = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.CurveCoeff.Location = New System.Drawing.Point(291, 58)
        Me.CurveCoeff.Name = "CurveCoeff"
        Me.CurveCoeff.Size = New System.Drawing.Size(44, 25)
        Me.CurveCoeff.TabIndex = 4
        Me.CurveCoeff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Curve
        '
        Me.Curve.AutoSize = True
        Me.Curve.Location = New System.Drawing.Point(214, 60)
        Me.Curve.Name = "Curve"
        Me.Curve.Size = New System.Drawing.Size(74, 23)
        Me.Curve.TabIndex = 3
        Me.Curve.Text = "Détour"
        Me.Curve.UseVisualStyleBackColor = True
        '
        'TravelBt
        '
        Me.TravelBt.Enabled = False
        Me.TravelBt.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TravelBt.Location = New System.Drawing.Point(354, 51)
        Me.TravelBt.Name = "TravelBt"
        Me.TravelBt.Size = New System.Drawing.Size(120, 32)
        Me.TravelBt.TabIndex = 2
        Me.TravelBt.Text = "Voyage"
        Me.TravelBt.UseVisualStyleBackColor = True
        '
        'UnknownCoeff
        '
        Me.UnknownCoeff.DecimalPlaces = 2
        Me.UnknownCoeff.Enabled = False
        Me.UnknownCoeff.Increment = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.UnknownCoeff.Location = New System.Drawing.Point(162, 58)
        Me.UnknownCoeff.Name = "UnknownCoeff"
        Me.UnknownCoeff.Size = New System.Drawing.Size(44, 25)
        Me.UnknownCoeff.TabIndex = 1
        Me.UnknownCoeff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnknownRoute
        '
        Me.UnknownRoute.AutoSize = True
        Me.UnknownRoute.Location = New System.Drawing.Point(10, 58)
        Me.UnknownRoute.Name = "UnknownRoute"
        Me.UnknownRoute.Size = New System.Drawing.Size(127, 23)
        Me.UnknownRoute.TabIndex = 0
        Me.UnknownRoute.Text = "Route inconnue"
        Me.UnknownRoute.UseVisualStyleBackColor = True
        '
        'StarshipPanel
        '
        Me.StarshipPanel.Controls.Add(Me.Label11)
        Me.StarshipPanel.Controls.Add(Me.Cost)
        Me.StarshipPanel.Controls.Add(Me.VTL)
        Me.StarshipPanel.Controls.Add(Me.Label10)
        Me.StarshipPanel.Controls.Add(Me.StarshipList)
        Me.StarshipPanel.Location = New System.Drawing.Point(5, 15)
        Me.StarshipPanel.Name = "StarshipPanel"
        Me.StarshipPanel.Size = New System.Drawing.Size(343, 37)
        Me.StarshipPanel.TabIndex = 0
        '
        'Cost
        '
        Me.Cost.Location = New System.Drawing.Point(261, 5)
        Me.Cost.Name = "Cost"
        Me.Cost.Size = New System.Drawing.Size(55, 25)
        Me.Cost.TabIndex = 2
        Me.Cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VTL
        '
        Me.VTL.Location = New System.Drawing.Point(157, 6)
        Me.VTL.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.VTL.Name = "VTL"
        Me.VTL.Size = New System.Drawing.Size(55, 25)
        Me.VTL.TabIndex = 1
        Me.VTL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(215, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 19)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "EAL/h"
        '
        'DureeLbl
        '
        Me.DureeLbl.AutoSize = True
        Me.DureeLbl.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DureeLbl.Location = New System.Drawing.Point(102, 333)
        Me.DureeLbl.Name = "DureeLbl"
        Me.DureeLbl.Size = New System.Drawing.Size(16, 24)
        Me.DureeLbl.TabIndex = 10
        Me.DureeLbl.Text = " "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 330)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 28)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Durée :"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.HelpMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(502, 27)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadMenuItem, Me.EditMenuItem, Me.ToolStripSeparator2, Me.QuitMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(60, 23)
        Me.FileMenu.Text = "&Fichier"
        '
        'LoadMenuItem
        '
        Me.LoadMenuItem.Name = "LoadMenuItem"
        Me.LoadMenuItem.Size = New System.Drawing.Size(126, 24)
        Me.LoadMenuItem.Text = "&Ouvrir..."
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = "EditMenuItem"
        Me.EditMenuItem.Size = New System.Drawing.Size(126, 24)
        Me.EditMenuItem.Text = "&Editer..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(123, 6)
        '
        'QuitMenuItem
        '
        Me.QuitMenuItem.Name = "QuitMenuItem"
        Me.QuitMenuItem.Size = New System.Drawing.Size(126, 24)
        Me.QuitMenuItem.Text = "&Quitter"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(27, 23)
        Me.HelpMenu.Text = "&?"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(143, 24)
        Me.AboutMenuItem.Text = "&A propos..."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 358)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 28)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Coût :"
        '
        'AmatLbl
        '
        Me.AmatLbl.AutoSize = True
        Me.AmatLbl.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmatLbl.Location = New System.Drawing.Point(7, 30)
        Me.AmatLbl.Name = "AmatLbl"
        Me.AmatLbl.Size = New System.Drawing.Size(0, 21)
        Me.AmatLbl.TabIndex = 15
        '
        'CoutLbl
        '
        Me.CoutLbl.AutoSize = True
        Me.CoutLbl.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoutLbl.Location = New System.Drawing.Point(89, 361)
        Me.CoutLbl.Name = "CoutLbl"
        Me.CoutLbl.Size = New System.Drawing.Size(16, 24)
        Me.CoutLbl.TabIndex = 16
        Me.CoutLbl.Text = " "
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.AmatLbl)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(10, 389)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(480, 100)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Antimatière :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(317, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 19)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Cr."
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 495)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.CoutLbl)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DureeLbl)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.StarshipFrame)
        Me.Controls.Add(Me.DistanceLbl)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        CType(Me.CurveCoeff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnknownCoeff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StarshipPanel.ResumeLayout(False)
        Me.StarshipPanel.PerformLayout()
        CType(Me.VTL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Longitude1 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Hauteur1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Latitude1 As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Hauteur2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Latitude2 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Longitude2 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents DistanceLbl As Label
    Friend WithEvents CalculBt As Button
    Friend WithEvents DepartCombo As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents ArriveeCombo As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents StarshipList As ComboBox
    Friend WithEvents StarshipFrame As GroupBox
    Friend WithEvents StarshipPanel As Panel
    Friend WithEvents Label10 As Label
    Friend WithEvents VTL As NumericUpDown
    Friend WithEvents DureeLbl As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileMenu As ToolStripMenuItem
    Friend WithEvents LoadMenuItem As ToolStripMenuItem
    Friend WithEvents QuitMenuItem As ToolStripMenuItem
    Friend WithEvents HelpMenu As ToolStripMenuItem
    Friend WithEvents AboutMenuItem As ToolStripMenuItem
    Friend WithEvents EditMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents UnknownRoute As CheckBox
    Friend WithEvents UnknownCoeff As NumericUpDown
    Friend WithEvents TravelBt As Button
    Friend WithEvents Curve As CheckBox
    Friend WithEvents CurveCoeff As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents AmatLbl As Label
    Friend WithEvents CoutLbl As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Cost As TextBox
    Friend WithEvents Label11 As Label
End Class
End Namespace
