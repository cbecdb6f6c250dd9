<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.pokracuj = New System.Windows.Forms.Button()
        Me.browserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.cesta = New System.Windows.Forms.TextBox()
        Me.prehladaj = New System.Windows.Forms.Button()
        Me.zozver = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.zrus = New System.Windows.Forms.Button()
        Me.vyberte = New System.Windows.Forms.Label()
        Me.vyberte2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.vysledok = New System.Windows.Forms.Panel()
        Me.nadpis = New System.Windows.Forms.Label()
        Me.navod = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.koniectx = New System.Windows.Forms.Label()
        Me.linka = New System.Windows.Forms.LinkLabel()
        Me.ziadny = New System.Windows.Forms.Label()
        Me.vysledok.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pokracuj
        '
        Me.pokracuj.Location = New System.Drawing.Point(392, 188)
        Me.pokracuj.Margin = New System.Windows.Forms.Padding(1)
        Me.pokracuj.Name = "pokracuj"
        Me.pokracuj.Size = New System.Drawing.Size(100, 25)
        Me.pokracuj.TabIndex = 0
        Me.pokracuj.Text = "Pokračovať"
        Me.pokracuj.UseVisualStyleBackColor = True
        '
        'cesta
        '
        Me.cesta.Location = New System.Drawing.Point(243, 12)
        Me.cesta.Name = "cesta"
        Me.cesta.Size = New System.Drawing.Size(249, 20)
        Me.cesta.TabIndex = 1
        '
        'prehladaj
        '
        Me.prehladaj.Location = New System.Drawing.Point(392, 38)
        Me.prehladaj.Name = "prehladaj"
        Me.prehladaj.Size = New System.Drawing.Size(100, 25)
        Me.prehladaj.TabIndex = 2
        Me.prehladaj.Text = "Prehľadávať"
        Me.prehladaj.UseVisualStyleBackColor = True
        '
        'zozver
        '
        Me.zozver.FormattingEnabled = True
        Me.zozver.Location = New System.Drawing.Point(243, 69)
        Me.zozver.Name = "zozver"
        Me.zozver.Size = New System.Drawing.Size(249, 108)
        Me.zozver.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(238, 31)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "CalberixCAD 2010"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 87)
        Me.Label2.MaximumSize = New System.Drawing.Size(230, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(229, 26)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "CalberixCAD 2010 je užitočná pomôcka pre vytváranie jednopólových schém rozvádzačov" & _
            "."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 9)
        Me.Label3.MaximumSize = New System.Drawing.Size(230, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(208, 26)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Víta Vás sprievodca inštaláciou rozšírenia programu AutoCAD:"
        '
        'zrus
        '
        Me.zrus.Location = New System.Drawing.Point(10, 188)
        Me.zrus.Margin = New System.Windows.Forms.Padding(1)
        Me.zrus.Name = "zrus"
        Me.zrus.Size = New System.Drawing.Size(100, 25)
        Me.zrus.TabIndex = 6
        Me.zrus.Text = "Zrušiť"
        Me.zrus.UseVisualStyleBackColor = True
        '
        'vyberte
        '
        Me.vyberte.AutoSize = True
        Me.vyberte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.vyberte.Location = New System.Drawing.Point(7, 129)
        Me.vyberte.MaximumSize = New System.Drawing.Size(230, 0)
        Me.vyberte.Name = "vyberte"
        Me.vyberte.Size = New System.Drawing.Size(192, 26)
        Me.vyberte.TabIndex = 7
        Me.vyberte.Text = "Vyberte zložku do ktorej chcete CalberixCAD 2010 nainštalovať !"
        '
        'vyberte2
        '
        Me.vyberte2.AutoSize = True
        Me.vyberte2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.vyberte2.Location = New System.Drawing.Point(7, 162)
        Me.vyberte2.MaximumSize = New System.Drawing.Size(228, 0)
        Me.vyberte2.Name = "vyberte2"
        Me.vyberte2.Size = New System.Drawing.Size(220, 13)
        Me.vyberte2.TabIndex = 8
        Me.vyberte2.Text = "(musí obsahovať inštaláciu Vášho AutoCADu)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(144, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "verzia 2009.11.23"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'vysledok
        '
        Me.vysledok.BackColor = System.Drawing.Color.White
        Me.vysledok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.vysledok.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.vysledok.Controls.Add(Me.nadpis)
        Me.vysledok.Controls.Add(Me.navod)
        Me.vysledok.Controls.Add(Me.PictureBox1)
        Me.vysledok.Controls.Add(Me.koniectx)
        Me.vysledok.Controls.Add(Me.linka)
        Me.vysledok.Location = New System.Drawing.Point(243, 12)
        Me.vysledok.Name = "vysledok"
        Me.vysledok.Size = New System.Drawing.Size(249, 165)
        Me.vysledok.TabIndex = 10
        Me.vysledok.Visible = False
        '
        'nadpis
        '
        Me.nadpis.AutoSize = True
        Me.nadpis.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.nadpis.Location = New System.Drawing.Point(7, 52)
        Me.nadpis.Name = "nadpis"
        Me.nadpis.Size = New System.Drawing.Size(24, 26)
        Me.nadpis.TabIndex = 4
        Me.nadpis.Text = "1"
        '
        'navod
        '
        Me.navod.AutoSize = True
        Me.navod.Location = New System.Drawing.Point(9, 138)
        Me.navod.Name = "navod"
        Me.navod.Size = New System.Drawing.Size(139, 13)
        Me.navod.TabIndex = 3
        Me.navod.TabStop = True
        Me.navod.Text = "zobraziť návod na inštaláciu"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.ImageLocation = ""
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(156, 45)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'koniectx
        '
        Me.koniectx.AutoSize = True
        Me.koniectx.Location = New System.Drawing.Point(9, 78)
        Me.koniectx.MaximumSize = New System.Drawing.Size(230, 60)
        Me.koniectx.MinimumSize = New System.Drawing.Size(230, 50)
        Me.koniectx.Name = "koniectx"
        Me.koniectx.Size = New System.Drawing.Size(230, 50)
        Me.koniectx.TabIndex = 1
        Me.koniectx.Text = "1"
        '
        'linka
        '
        Me.linka.AutoSize = True
        Me.linka.Location = New System.Drawing.Point(153, 138)
        Me.linka.Name = "linka"
        Me.linka.Size = New System.Drawing.Size(80, 13)
        Me.linka.TabIndex = 0
        Me.linka.TabStop = True
        Me.linka.Text = "spustiť autocad"
        '
        'ziadny
        '
        Me.ziadny.AutoSize = True
        Me.ziadny.BackColor = System.Drawing.Color.White
        Me.ziadny.Location = New System.Drawing.Point(252, 78)
        Me.ziadny.MaximumSize = New System.Drawing.Size(240, 0)
        Me.ziadny.Name = "ziadny"
        Me.ziadny.Size = New System.Drawing.Size(225, 52)
        Me.ziadny.TabIndex = 11
        Me.ziadny.Text = "Nepodarilo sa nájsť žiadny AutoCAD (resp. ZWCAD) nainštalovaný na tomto počítači. " & _
            "Môžete sa pokúsiť nájsť zložku s AutoCADom manuálne."
        Me.ziadny.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 223)
        Me.Controls.Add(Me.vysledok)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.vyberte2)
        Me.Controls.Add(Me.vyberte)
        Me.Controls.Add(Me.zrus)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.prehladaj)
        Me.Controls.Add(Me.cesta)
        Me.Controls.Add(Me.pokracuj)
        Me.Controls.Add(Me.ziadny)
        Me.Controls.Add(Me.zozver)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(510, 250)
        Me.MinimumSize = New System.Drawing.Size(510, 250)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " SysalioCAD 2010 - sprievodca inštaláciou"
        Me.vysledok.ResumeLayout(False)
        Me.vysledok.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pokracuj As System.Windows.Forms.Button
    Friend WithEvents browserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cesta As System.Windows.Forms.TextBox
    Friend WithEvents prehladaj As System.Windows.Forms.Button
    Friend WithEvents zozver As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents zrus As System.Windows.Forms.Button
    Friend WithEvents vyberte As System.Windows.Forms.Label
    Friend WithEvents vyberte2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents vysledok As System.Windows.Forms.Panel
    Friend WithEvents linka As System.Windows.Forms.LinkLabel
    Friend WithEvents koniectx As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents navod As System.Windows.Forms.LinkLabel
    Friend WithEvents nadpis As System.Windows.Forms.Label
    Friend WithEvents ziadny As System.Windows.Forms.Label

End Class
