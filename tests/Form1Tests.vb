Imports System.IO
Imports System.Windows.Forms
Imports Xunit

' Drives Form1 as a user does, with the stand-in board of stubs/board.sh on $BOARD_PORT; every
' byte the board receives lands in $BOARD_LOG. One class, so the tests run one after another.
Public Class Form1Tests
    ''' <summary>
    ''' Both paths come from the environment for each test instance; if BOARD_PORT or BOARD_LOG is
    ''' unset, these are Nothing and the tests fail at the first use of the port or the log file.
    ''' </summary>
    Private ReadOnly Port As String = Environment.GetEnvironmentVariable("BOARD_PORT")
    Private ReadOnly Log As String = Environment.GetEnvironmentVariable("BOARD_LOG")

    ' Shows Form1 as the program does (Load lists the ports), with nothing yet sent to the board.
    Private Function Started() As Form1
        ' The log is emptied before the form exists, so Received returns only what this test sent,
        ' and an exact match such as "" after a refused send means something.
        File.WriteAllText(Log, "")
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Verbinden is disabled until a port is chosen, as the first two tests check, so the port is
    ''' selected before the click.
    ''' </summary>
    Private Function Connected() As Form1
        Dim f = Started()
        f.ComportBox.SelectedItem = Port
        f.Verbinden_Button.PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' The whole log is read as text, so the trailing carriage return of each send is part of what
    ''' the tests compare.
    ''' </summary>
    Private Function Received() As String
        Return File.ReadAllText(Log)
    End Function

    <Fact>
    Sub Start_ShowsTheWindowAndListsThePorts()
        Dim f = Started()
        Assert.Equal("Personalisierungs-Tool v4.0", f.Text)
        Assert.Contains(Port, f.ComportBox.Items.Cast(Of String)())
        Assert.False(f.Verbinden_Button.Enabled)
        f.Close()
    End Sub

    <Fact>
    Sub ChoosingAPort_EnablesVerbinden()
        Dim f = Started()
        f.ComportBox.SelectedItem = Port
        Assert.True(f.Verbinden_Button.Enabled)
        f.Close()
    End Sub

    <Fact>
    Sub Verbinden_OpensThePortAt4800AndEnablesTheSendControls()
        Dim f = Connected()
        Assert.True(f.SerialPort1.IsOpen)
        Assert.Equal(4800, f.SerialPort1.BaudRate)
        Assert.False(f.Verbinden_Button.Enabled)
        ' Each control's Name is the failure message, so a failed assertion says which control
        ' stayed disabled.
        For Each c As Control In {f.TextBox1, f.TextBox2, f.Zeile1_Button, f.Zeile2_Button, f.ComboBox_System, f.ComboBox_Farbe}
            Assert.True(c.Enabled, c.Name)
        Next
        Assert.False(f.Farbe_Button.Enabled)
        f.Close()
    End Sub

    <Fact>
    Sub Zeile1_SendsTheFirstLineThenClosesThePortAndResets()
        Dim f = Connected()
        f.TextBox1.Text = "Hallo"
        f.Zeile1_Button.PerformClick()
        ' The expected bytes are the line digit, the text, then a carriage return: "Hallo" gives
        ' 1, five letters and vbCr, seven characters in all.
        Assert.Equal("1Hallo" & vbCr, Received())
        Assert.False(f.SerialPort1.IsOpen)
        Assert.True(f.Verbinden_Button.Enabled)
        Assert.False(f.TextBox1.Enabled)
        Assert.Equal("", f.TextBox1.Text)
        f.Close()
    End Sub

    <Fact>
    Sub Zeile2_SendsTheSecondLine()
        Dim f = Connected()
        f.TextBox2.Text = "Welt"
        f.Zeile2_Button.PerformClick()
        Assert.Equal("2Welt" & vbCr, Received())
        f.Close()
    End Sub

    <Fact>
    Sub Farbe_SendsModeAndColour_OnceAModeIsChosen()
        Dim f = Connected()
        ' Farbe stays disabled with the first entry selected, and only a mode such as "Werbung"
        ' enables it.
        f.ComboBox_System.SelectedIndex = 0
        Assert.False(f.Farbe_Button.Enabled)
        f.ComboBox_System.SelectedItem = "Werbung"
        f.ComboBox_Farbe.SelectedItem = "Gelb"
        f.Farbe_Button.PerformClick()
        ' One send carries the mode and colour together, and afterwards the port closes, as in the
        ' Zeile tests.
        Assert.Equal("#25" & vbCr, Received())
        Assert.False(f.SerialPort1.IsOpen)
        Assert.False(f.Farbe_Button.Enabled)
        f.Close()
    End Sub

    <Fact>
    Sub Farbe_WithoutColour_SendsNothingAndKeepsThePortOpen()
        Dim f = Connected()
        f.ComboBox_System.SelectedItem = "Werbung"
        ' With no colour chosen, nothing reaches the log and the port stays open for another try.
        f.Farbe_Button.PerformClick()
        Assert.Equal("", Received())
        Assert.True(f.SerialPort1.IsOpen)
        f.Close()
    End Sub

    <Fact>
    Sub Verbinden_ToAMissingPort_ShowsTheMessageAndKeepsTheControls()
        Dim f = Started()
        f.ComportBox.SelectedItem = Port
        ' The typed name, Port with "9" appended, is not in the list, so opening fails while
        ' Verbinden stays enabled from the earlier selection.
        f.ComportBox.Text = Port & "9"
        ' MsgBox is modal: a timer in its loop reads Mono's message box and closes it.
        Dim shown As String = Nothing
        ' The Windows.Forms timer ticks on the UI thread, so it keeps firing every 200 ms inside
        ' the modal message loop that MsgBox runs.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each o As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                   ' The non-public text field of each modal form is read by
                                   ' reflection before that form is closed, which lets
                                   ' PerformClick return.
                                   shown = o.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(o)
                                   o.Close()
                               Next
                           End Sub
        t.Start()
        f.Verbinden_Button.PerformClick()
        t.Stop()
        Assert.Equal("Comport nicht Offen!", shown)
        Assert.False(f.SerialPort1.IsOpen)
        Assert.True(f.Verbinden_Button.Enabled)
        Assert.False(f.TextBox1.Enabled)
        f.Close()
    End Sub

    <Fact>
    Sub Closing_ClosesThePort_BySchliessenAndByTheTitleBar()
        Dim f = Connected()
        f.Schliessen_Button.PerformClick()
        Assert.False(f.SerialPort1.IsOpen)
        ' Schliessen disposes the form as well as closing the port. The second form checks the
        ' title-bar path through Close.
        Assert.True(f.IsDisposed)

        f = Connected()
        f.Close()
        Assert.False(f.SerialPort1.IsOpen)
    End Sub
End Class
