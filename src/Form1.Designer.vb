<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Verbinden_Button = New System.Windows.Forms.Button()
        Me.ComportBox = New System.Windows.Forms.ComboBox()
        Me.Zeile1_Button = New System.Windows.Forms.Button()
        Me.Zeile2_Button = New System.Windows.Forms.Button()
        Me.Farbe_Button = New System.Windows.Forms.Button()
        Me.Schliessen_Button = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ComboBox_System = New System.Windows.Forms.ComboBox()
        Me.ComboBox_Farbe = New System.Windows.Forms.ComboBox()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Verbinden_Button
        '
        Me.Verbinden_Button.Enabled = False
        Me.Verbinden_Button.Location = New System.Drawing.Point(235, 16)
        Me.Verbinden_Button.Name = "Verbinden_Button"
        Me.Verbinden_Button.Size = New System.Drawing.Size(75, 51)
        Me.Verbinden_Button.TabIndex = 0
        Me.Verbinden_Button.Text = "Verbinden"
        Me.Verbinden_Button.UseVisualStyleBackColor = True
        '
        'ComportBox
        '
        Me.ComportBox.FormattingEnabled = True
        Me.ComportBox.Location = New System.Drawing.Point(26, 31)
        Me.ComportBox.Name = "ComportBox"
        Me.ComportBox.Size = New System.Drawing.Size(121, 21)
        Me.ComportBox.TabIndex = 1
        Me.ComportBox.Text = "           Comport"
        '
        'Zeile1_Button
        '
        Me.Zeile1_Button.Enabled = False
        Me.Zeile1_Button.Location = New System.Drawing.Point(235, 114)
        Me.Zeile1_Button.Name = "Zeile1_Button"
        Me.Zeile1_Button.Size = New System.Drawing.Size(75, 23)
        Me.Zeile1_Button.TabIndex = 2
        Me.Zeile1_Button.Text = "Ändern"
        Me.Zeile1_Button.UseVisualStyleBackColor = True
        '
        'Zeile2_Button
        '
        Me.Zeile2_Button.Enabled = False
        Me.Zeile2_Button.Location = New System.Drawing.Point(235, 162)
        Me.Zeile2_Button.Name = "Zeile2_Button"
        Me.Zeile2_Button.Size = New System.Drawing.Size(75, 23)
        Me.Zeile2_Button.TabIndex = 3
        Me.Zeile2_Button.Text = "Ändern"
        Me.Zeile2_Button.UseVisualStyleBackColor = True
        '
        'Farbe_Button
        '
        Me.Farbe_Button.Enabled = False
        Me.Farbe_Button.Location = New System.Drawing.Point(235, 246)
        Me.Farbe_Button.Name = "Farbe_Button"
        Me.Farbe_Button.Size = New System.Drawing.Size(75, 23)
        Me.Farbe_Button.TabIndex = 4
        Me.Farbe_Button.Text = "Ändern"
        Me.Farbe_Button.UseVisualStyleBackColor = True
        '
        'Schliessen_Button
        '
        Me.Schliessen_Button.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Schliessen_Button.Location = New System.Drawing.Point(175, 329)
        Me.Schliessen_Button.Name = "Schliessen_Button"
        Me.Schliessen_Button.Size = New System.Drawing.Size(135, 23)
        Me.Schliessen_Button.TabIndex = 5
        Me.Schliessen_Button.Text = "Schließen"
        Me.Schliessen_Button.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(26, 116)
        Me.TextBox1.MaxLength = 16
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(178, 20)
        Me.TextBox1.TabIndex = 6
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(26, 164)
        Me.TextBox2.MaxLength = 16
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(178, 20)
        Me.TextBox2.TabIndex = 7
        '
        'ComboBox_System
        '
        Me.ComboBox_System.Enabled = False
        Me.ComboBox_System.FormattingEnabled = True
        Me.ComboBox_System.Items.AddRange(New Object() {"", "System", "Werbung", "Daten-Flashen", "USB-Alarm"})
        Me.ComboBox_System.Location = New System.Drawing.Point(26, 246)
        Me.ComboBox_System.Name = "ComboBox_System"
        Me.ComboBox_System.Size = New System.Drawing.Size(85, 21)
        Me.ComboBox_System.TabIndex = 8
        '
        'ComboBox_Farbe
        '
        Me.ComboBox_Farbe.Enabled = False
        Me.ComboBox_Farbe.FormattingEnabled = True
        Me.ComboBox_Farbe.Items.AddRange(New Object() {"", "Blau", "Rot", "Grün", "Hell Blau", "Gelb", "Violett", "Weiß"})
        Me.ComboBox_Farbe.Location = New System.Drawing.Point(133, 246)
        Me.ComboBox_Farbe.Name = "ComboBox_Farbe"
        Me.ComboBox_Farbe.Size = New System.Drawing.Size(71, 21)
        Me.ComboBox_Farbe.TabIndex = 9
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 4800
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "LCD-Zeile 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "LCD-Zeile 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 227)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Funktion wählen"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(133, 226)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Farbe wählen"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.Location = New System.Drawing.Point(17, 319)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "digicontrol S"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 340)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 15)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "©2016 GalviVio"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 371)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox_Farbe)
        Me.Controls.Add(Me.ComboBox_System)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Schliessen_Button)
        Me.Controls.Add(Me.Farbe_Button)
        Me.Controls.Add(Me.Zeile2_Button)
        Me.Controls.Add(Me.Zeile1_Button)
        Me.Controls.Add(Me.ComportBox)
        Me.Controls.Add(Me.Verbinden_Button)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Personalisierungs-Tool v4.0"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Verbinden_Button As System.Windows.Forms.Button
    Friend WithEvents ComportBox As System.Windows.Forms.ComboBox
    Friend WithEvents Zeile1_Button As System.Windows.Forms.Button
    Friend WithEvents Zeile2_Button As System.Windows.Forms.Button
    Friend WithEvents Farbe_Button As System.Windows.Forms.Button
    Friend WithEvents Schliessen_Button As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_System As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_Farbe As System.Windows.Forms.ComboBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
