<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_f = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_c = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_k = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_r = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShowKelvin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackground = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeigeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KorkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeatherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrownBrickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedTileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrayBrickToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClayMudToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(9, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fahrenheit"
        '
        'txt_f
        '
        Me.txt_f.Location = New System.Drawing.Point(76, 35)
        Me.txt_f.Name = "txt_f"
        Me.txt_f.Size = New System.Drawing.Size(52, 20)
        Me.txt_f.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(26, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Celsius"
        '
        'txt_c
        '
        Me.txt_c.Location = New System.Drawing.Point(76, 60)
        Me.txt_c.Name = "txt_c"
        Me.txt_c.Size = New System.Drawing.Size(52, 20)
        Me.txt_c.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(30, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Kelvin"
        '
        'txt_k
        '
        Me.txt_k.Location = New System.Drawing.Point(76, 88)
        Me.txt_k.Name = "txt_k"
        Me.txt_k.Size = New System.Drawing.Size(52, 20)
        Me.txt_k.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(19, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 14)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Rankine"
        '
        'txt_r
        '
        Me.txt_r.Location = New System.Drawing.Point(76, 113)
        Me.txt_r.Name = "txt_r"
        Me.txt_r.Size = New System.Drawing.Size(52, 20)
        Me.txt_r.TabIndex = 7
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowKelvin, Me.mnuBackground, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 92)
        '
        'mnuShowKelvin
        '
        Me.mnuShowKelvin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.mnuShowKelvin.ForeColor = System.Drawing.Color.White
        Me.mnuShowKelvin.Name = "mnuShowKelvin"
        Me.mnuShowKelvin.Size = New System.Drawing.Size(152, 22)
        Me.mnuShowKelvin.Text = "Show Kelvin"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ExitToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'mnuBackground
        '
        Me.mnuBackground.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefaultToolStripMenuItem, Me.BeigeToolStripMenuItem, Me.KorkToolStripMenuItem, Me.LeatherToolStripMenuItem, Me.BrownBrickToolStripMenuItem, Me.RedTileToolStripMenuItem, Me.GrayBrickToolStripMenuItem, Me.ClayMudToolStripMenuItem})
        Me.mnuBackground.ForeColor = System.Drawing.Color.White
        Me.mnuBackground.Name = "mnuBackground"
        Me.mnuBackground.Size = New System.Drawing.Size(152, 22)
        Me.mnuBackground.Text = "Background"
        '
        'DefaultToolStripMenuItem
        '
        Me.DefaultToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.DefaultToolStripMenuItem.Name = "DefaultToolStripMenuItem"
        Me.DefaultToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DefaultToolStripMenuItem.Text = "Default"
        '
        'BeigeToolStripMenuItem
        '
        Me.BeigeToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.BeigeToolStripMenuItem.Name = "BeigeToolStripMenuItem"
        Me.BeigeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BeigeToolStripMenuItem.Text = "Beige"
        '
        'KorkToolStripMenuItem
        '
        Me.KorkToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.KorkToolStripMenuItem.Name = "KorkToolStripMenuItem"
        Me.KorkToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.KorkToolStripMenuItem.Text = "Kork"
        '
        'LeatherToolStripMenuItem
        '
        Me.LeatherToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.LeatherToolStripMenuItem.Name = "LeatherToolStripMenuItem"
        Me.LeatherToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LeatherToolStripMenuItem.Text = "Leather"
        '
        'BrownBrickToolStripMenuItem
        '
        Me.BrownBrickToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.BrownBrickToolStripMenuItem.Name = "BrownBrickToolStripMenuItem"
        Me.BrownBrickToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BrownBrickToolStripMenuItem.Text = "Brown Brick"
        '
        'RedTileToolStripMenuItem
        '
        Me.RedTileToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.RedTileToolStripMenuItem.Name = "RedTileToolStripMenuItem"
        Me.RedTileToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RedTileToolStripMenuItem.Text = "Red Tile"
        '
        'GrayBrickToolStripMenuItem
        '
        Me.GrayBrickToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.GrayBrickToolStripMenuItem.Name = "GrayBrickToolStripMenuItem"
        Me.GrayBrickToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.GrayBrickToolStripMenuItem.Text = "Gray Brick"
        '
        'ClayMudToolStripMenuItem
        '
        Me.ClayMudToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ClayMudToolStripMenuItem.Name = "ClayMudToolStripMenuItem"
        Me.ClayMudToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClayMudToolStripMenuItem.Text = "Clay Mud"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(23, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 30)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Temperature Converter"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(171, 150)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.txt_r)
        Me.Controls.Add(Me.txt_f)
        Me.Controls.Add(Me.txt_k)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_c)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_f As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_c As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_k As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_r As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents mnuShowKelvin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackground As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeigeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KorkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeatherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrownBrickToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedTileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrayBrickToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClayMudToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
