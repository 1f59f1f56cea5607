Imports System.Threading.Thread
Imports System.IO.Ports
Imports System.Threading 'Wegen dem Delay
Public Class Form1
    Dim abfrage As String
    Dim myport As Array      'Array named "myport" which the computer has. 
    Dim PufferString As String 'VariableInhalt wird in einem Text-Objekt gespeichert.

    Private Const Empfang_Variante As Integer = 1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Find out all com-ports and saving the data in myPort Array.
        myport = IO.Ports.SerialPort.GetPortNames()
        ' Only ports present at startup are listed. With none, Verbinden never becomes enabled.
        ComportBox.Items.AddRange(myport)

    End Sub

    Private Sub Verbinden_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbinden_Button.Click
        'When the button is pressed it attemps open the Com-port by name which is selected in the combobox named "Comportbox".
        Try
            ' Open throws if the name is not a present, free port, for example after the box text
            ' was edited. The Catch only shows a message and leaves every control as it was.
            SerialPort1.PortName = ComportBox.Text
            ' Must match the device. The designer sets the same 4800.
            SerialPort1.BaudRate = 4800
            SerialPort1.Open()
            ' Disabled while the port is open, because SerialPort.Open on an open port throws.
            Verbinden_Button.Enabled = False
            Zeile1_Button.Enabled = True
            Zeile2_Button.Enabled = True
            TextBox1.Enabled = True
            TextBox2.Enabled = True
            ' Farbe_Button is not enabled here. It waits for a mode selection in ComboBox_System.
            ComboBox_System.Enabled = True
            ComboBox_Farbe.Enabled = True

        Catch ex As Exception
            MsgBox("Comport nicht Offen!")
        End Try
    End Sub

    ''' <summary>
    ''' Sends "1", the text and a carriage return. MaxLength 16 limits this to 18 characters. An
    ''' empty box still sends "1" and a carriage return, for example "1Hallo" plus CR for "Hallo".
    ''' </summary>
    Private Sub Zeile1_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeile1_Button.Click
        ' Write in the first line from lcd screen the text from "textbox1.text in LCDVORLAGEN. Procedure name Zeit() wait 5sec"
        SerialPort1.Write("1" & TextBox1.Text & vbCr)
        Zeit()
    End Sub

    Private Sub Zeile2_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zeile2_Button.Click
        ' Write in the second line from lcd screen the text from "textbox2.text in LCDVORLAGEN. Procedure name Zeit() wait 5sec"
        SerialPort1.Write("2" & TextBox2.Text & vbCr)
        Zeit()
    End Sub

    Private Sub Schliessen_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Schliessen_Button.Click
        'Closing the port and Closing the Form1
        SerialPort1.Close()
        Close()
    End Sub

    ''' <summary>
    ''' Also covers closing through the title bar, where Schliessen_Button is not used.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Closing the Port, when the form is closing by user or not.
        If SerialPort1.IsOpen = True Then
            SerialPort1.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each command is "#", a mode digit, a colour digit and a carriage return. Mode digits are
    ''' System 1, Werbung 2, USB-Alarm 3 and Daten-Flashen 4. Colour digits follow the
    ''' ComboBox_Farbe list, from Blau 1 to Weiß 7. For example, Werbung with Gelb sends "#25".
    ''' If no pair matches, for instance when the colour is empty, nothing is written and the port
    ''' stays open.
    ''' </summary>
    Private Sub Farbe_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Farbe_Button.Click
        'Doing all the Funktion. Options with the comboboxes farbe and system 
        If ComboBox_Farbe.Text = "Blau" And ComboBox_System.Text = "System" Then
            SerialPort1.Write("#11" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Rot" And ComboBox_System.Text = "System" Then
            SerialPort1.Write("#12" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Grün" And ComboBox_System.Text = "System" Then
            SerialPort1.Write("#13" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Hell Blau" And ComboBox_System.Text = "System" Then
            SerialPort1.Write("#14" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Gelb" And ComboBox_System.Text = "System" Then
            SerialPort1.Write("#15" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Violett" And ComboBox_System.Text = "System" Then
            SerialPort1.Write("#16" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Weiß" And ComboBox_System.Text = "System" Then
            SerialPort1.Write("#17" & vbCr)
            Zeit()
        End If

        '2-----------------------------------------------------------------------
        If ComboBox_Farbe.Text = "Blau" And ComboBox_System.Text = "Werbung" Then
            SerialPort1.Write("#21" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Rot" And ComboBox_System.Text = "Werbung" Then
            SerialPort1.Write("#22" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Grün" And ComboBox_System.Text = "Werbung" Then
            SerialPort1.Write("#23" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Hell Blau" And ComboBox_System.Text = "Werbung" Then
            SerialPort1.Write("#24" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Gelb" And ComboBox_System.Text = "Werbung" Then
            SerialPort1.Write("#25" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Violett" And ComboBox_System.Text = "Werbung" Then
            SerialPort1.Write("#26" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Weiß" And ComboBox_System.Text = "Werbung" Then
            SerialPort1.Write("#27" & vbCr)
            Zeit()
        End If

        '3 -----------------------------------------------------------------------
        If ComboBox_Farbe.Text = "Blau" And ComboBox_System.Text = "Daten-Flashen" Then
            SerialPort1.Write("#41" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Rot" And ComboBox_System.Text = "Daten-Flashen" Then
            SerialPort1.Write("#42" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Grün" And ComboBox_System.Text = "Daten-Flashen" Then
            SerialPort1.Write("#43" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Hell Blau" And ComboBox_System.Text = "Daten-Flashen" Then
            SerialPort1.Write("#44" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Gelb" And ComboBox_System.Text = "Daten-Flashen" Then
            SerialPort1.Write("#45" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Violett" And ComboBox_System.Text = "Daten-Flashen" Then
            SerialPort1.Write("#46" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Weiß" And ComboBox_System.Text = "Daten-Flashen" Then
            SerialPort1.Write("#47" & vbCr)
            Zeit()
        End If
        '4-----------------------------------------------------------------------
        If ComboBox_Farbe.Text = "Blau" And ComboBox_System.Text = "USB-Alarm" Then
            SerialPort1.Write("#31" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Rot" And ComboBox_System.Text = "USB-Alarm" Then
            SerialPort1.Write("#32" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Grün" And ComboBox_System.Text = "USB-Alarm" Then
            SerialPort1.Write("#33" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Hell Blau" And ComboBox_System.Text = "USB-Alarm" Then
            SerialPort1.Write("#34" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Gelb" And ComboBox_System.Text = "USB-Alarm" Then
            SerialPort1.Write("#35" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Violett" And ComboBox_System.Text = "USB-Alarm" Then
            SerialPort1.Write("#36" & vbCr)
            Zeit()
        End If

        If ComboBox_Farbe.Text = "Weiß" And ComboBox_System.Text = "USB-Alarm" Then
            SerialPort1.Write("#37" & vbCr)
            Zeit()
        End If

    End Sub

    ''' <summary>
    ''' Blocks the UI thread for 5 seconds, then closes the port and disables the send controls. The
    ''' user has to press Verbinden again before the next send.
    ''' </summary>
    Private Sub Zeit()
        Sleep(5000) 'Die Veraarbeitung stoppen
        SerialPort1.Close() 'comport schliessen
        Verbinden_Button.Enabled = True ' enable 
        Zeile1_Button.Enabled = False 'disable 
        Zeile2_Button.Enabled = False 'disable
        TextBox1.Enabled = False 'disable
        TextBox1.Text = Nothing
        TextBox2.Enabled = False 'disable
        TextBox2.Text = Nothing

        ' Farbe_Button is turned on again only by a new selection in ComboBox_System, not by
        ' Verbinden.
        Farbe_Button.Enabled = False
        ComboBox_System.Enabled = False
        ComboBox_System.Text = Nothing
        ComboBox_Farbe.Enabled = False

    End Sub

    Public Delegate Sub setcallback(ByVal text As String)

    Private Sub ComportBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComportBox.SelectedIndexChanged
        ' when a comport is selected, enable the button.
        If ComportBox.SelectedIndex >= 0 Then
            Verbinden_Button.Enabled = True
        End If
    End Sub

    Private Sub ComboBox_System_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_System.SelectedIndexChanged
        ' Index 0 is the empty entry in the designer list, so a blank mode keeps Farbe_Button
        ' disabled.
        If ComboBox_System.SelectedIndex > 0 Then
            Farbe_Button.Enabled = True
        End If
    End Sub

End Class
