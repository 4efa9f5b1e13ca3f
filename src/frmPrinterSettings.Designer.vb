<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrinterSettings
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrinterSettings))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OK1 = New System.Windows.Forms.PictureBox()
        Me.NOK1 = New System.Windows.Forms.PictureBox()
        Me.NOK2 = New System.Windows.Forms.PictureBox()
        Me.OK2 = New System.Windows.Forms.PictureBox()
        Me.NOK3 = New System.Windows.Forms.PictureBox()
        Me.OK3 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tvPrinters = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.OK1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NOK1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NOK2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OK2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NOK3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OK3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(240, 384)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(121, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Weiter..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(426, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sie haben noch nicht alle notwendigen Einstellungen für den aktuellen Drucker def" & _
            "iniert. "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Die Definition erfolgt in drei Schritten:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(354, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Auswahl des gewünschten Druckers (der Standarddrucker ist vorgewählt)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(44, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(240, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Definition von Logo- bzw. neutralem Papiereinzug"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "1."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "2."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(44, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(376, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Feld ""Erste Seite"" für Logo-Papier, Feld ""Restliche Seiten"" für neutrales Papier"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 127)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "3."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(44, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(452, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Fekd ""Erste Seite"" für manuellen Einzug, Feld ""Restliche Seiten"" für Einzug für B" & _
            "riefumschläge"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(44, 127)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(311, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Definition für manuellen Einzug des Druckers bzw. für Briefpapier"
        '
        'OK1
        '
        Me.OK1.Image = CType(resources.GetObject("OK1.Image"), System.Drawing.Image)
        Me.OK1.Location = New System.Drawing.Point(12, 192)
        Me.OK1.Name = "OK1"
        Me.OK1.Size = New System.Drawing.Size(25, 26)
        Me.OK1.TabIndex = 12
        Me.OK1.TabStop = False
        '
        'NOK1
        '
        Me.NOK1.Image = CType(resources.GetObject("NOK1.Image"), System.Drawing.Image)
        Me.NOK1.Location = New System.Drawing.Point(12, 192)
        Me.NOK1.Name = "NOK1"
        Me.NOK1.Size = New System.Drawing.Size(25, 26)
        Me.NOK1.TabIndex = 13
        Me.NOK1.TabStop = False
        '
        'NOK2
        '
        Me.NOK2.Image = CType(resources.GetObject("NOK2.Image"), System.Drawing.Image)
        Me.NOK2.Location = New System.Drawing.Point(10, 304)
        Me.NOK2.Name = "NOK2"
        Me.NOK2.Size = New System.Drawing.Size(25, 26)
        Me.NOK2.TabIndex = 15
        Me.NOK2.TabStop = False
        '
        'OK2
        '
        Me.OK2.Image = CType(resources.GetObject("OK2.Image"), System.Drawing.Image)
        Me.OK2.Location = New System.Drawing.Point(10, 304)
        Me.OK2.Name = "OK2"
        Me.OK2.Size = New System.Drawing.Size(25, 26)
        Me.OK2.TabIndex = 14
        Me.OK2.TabStop = False
        '
        'NOK3
        '
        Me.NOK3.Image = CType(resources.GetObject("NOK3.Image"), System.Drawing.Image)
        Me.NOK3.Location = New System.Drawing.Point(10, 336)
        Me.NOK3.Name = "NOK3"
        Me.NOK3.Size = New System.Drawing.Size(25, 26)
        Me.NOK3.TabIndex = 17
        Me.NOK3.TabStop = False
        '
        'OK3
        '
        Me.OK3.Image = CType(resources.GetObject("OK3.Image"), System.Drawing.Image)
        Me.OK3.Location = New System.Drawing.Point(10, 336)
        Me.OK3.Name = "OK3"
        Me.OK3.Size = New System.Drawing.Size(25, 26)
        Me.OK3.TabIndex = 16
        Me.OK3.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(44, 199)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "1. Druckerauswahl"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(44, 310)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "2. Logo / Normalpapier"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(44, 342)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(183, 13)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "3. Manueller Einzug / Briefumschläge"
        '
        'tvPrinters
        '
        Me.tvPrinters.FullRowSelect = True
        Me.tvPrinters.HotTracking = True
        Me.tvPrinters.ImageIndex = 0
        Me.tvPrinters.ImageList = Me.ImageList1
        Me.tvPrinters.Location = New System.Drawing.Point(146, 192)
        Me.tvPrinters.Name = "tvPrinters"
        Me.tvPrinters.SelectedImageIndex = 0
        Me.tvPrinters.ShowLines = False
        Me.tvPrinters.ShowPlusMinus = False
        Me.tvPrinters.ShowRootLines = False
        Me.tvPrinters.Size = New System.Drawing.Size(200, 97)
        Me.tvPrinters.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "OK.png")
        Me.ImageList1.Images.SetKeyName(1, "nok.png")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(352, 224)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(25, 26)
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(383, 199)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 13)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Einstellung vorhanden"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(352, 192)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(25, 26)
        Me.PictureBox2.TabIndex = 23
        Me.PictureBox2.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(384, 231)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 13)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Einstellung fehlt"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(367, 384)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(121, 23)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "Fenster schliessen"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmPrinterSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 419)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.tvPrinters)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.NOK3)
        Me.Controls.Add(Me.OK3)
        Me.Controls.Add(Me.NOK2)
        Me.Controls.Add(Me.OK2)
        Me.Controls.Add(Me.NOK1)
        Me.Controls.Add(Me.OK1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "frmPrinterSettings"
        Me.Text = "Druckerdefinitionen"
        CType(Me.OK1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NOK1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NOK2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OK2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NOK3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OK3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents OK1 As System.Windows.Forms.PictureBox
    Friend WithEvents NOK1 As System.Windows.Forms.PictureBox
    Friend WithEvents NOK2 As System.Windows.Forms.PictureBox
    Friend WithEvents OK2 As System.Windows.Forms.PictureBox
    Friend WithEvents NOK3 As System.Windows.Forms.PictureBox
    Friend WithEvents OK3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tvPrinters As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
