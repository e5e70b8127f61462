' Opens tank windows, writes a tank report and sets report timing, all through shared values such
' as locpath, TDformat, CUSTOM, lselect, rateTD and startrp. A label click takes the first word of
' the label's text as a tank file name and reads that file under locpath. Its eighteenth line
' (index 17) is matched against the names of the TANK_1 to TANK_8 windows, and the matching window
' is opened with CUSTOM set to its number. Button4 writes one block per ListBox1 entry to rtmp,
' then sets SendMail and calls LOGRPRT. TDformat 0 selects .txt files and any other value selects
' .csv files.
Imports System.IO
Partial Public Class CUSTOM_TANKS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds 21 slots (0 to 20). Button4 reads list entry i from items(i + 1), so index 0 is never
    ''' read here.
    ''' </summary>
    Public items(20) As GroupBox
    Public tbar(20) As SymbolFactoryDotNet.CutawayControl
    Public labels(20) As Integer
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button

    ''' <summary>
    ''' The label text must contain a space: with none, InStr returns 0 and Left gets -1, which
    ''' throws. For example, "T1 80%" gives TNAME1 "T1" and the file ...\GatewayPC_NET\T1.txt.
    ''' </summary>
    Sub Label76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label76.Click
        Dim muj_tekst, pos
        muj_tekst = Label76.Text
        pos = InStr(1, muj_tekst, " ")
        TNAME1 = Microsoft.VisualBasic.Left(muj_tekst, pos - 1)
        PATH = locpath + "\um_PROBE\GatewayPC_NET\" + TNAME1 + ".txt"
        ' Records which label opened the window; Label80 sets 20 instead.
        lselect = 19
        ' ReadAllLines throws if the file is missing, and DANE(17) throws if the file has fewer
        ' than 18 lines.
        DANE = IO.File.ReadAllLines(PATH)
        TNAME = (DANE(17))
        ' The first match wins. If nothing matches, no window opens, but PATH, lselect, DANE and
        ' TNAME have already been changed.
        If TANK_1.Name = TNAME Then
            CUSTOM = 1
            ' A new instance is created on every click, so repeated clicks open more than one
            ' window.
            Dim tankWindow As TANK_1 = New TANK_1


            tankWindow.Visible = True
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2
            Dim tankWindow As TANK_2 = New TANK_2


            tankWindow.Visible = True
        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3
            Dim tankWindow As TANK_3 = New TANK_3


            tankWindow.Visible = True
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4
            Dim tankWindow As TANK_4 = New TANK_4


            tankWindow.Visible = True
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5
            Dim tankWindow As TANK_5 = New TANK_5


            tankWindow.Visible = True
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6
            Dim tankWindow As TANK_6 = New TANK_6


            tankWindow.Visible = True
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7
            Dim tankWindow As TANK_7 = New TANK_7


            tankWindow.Visible = True
        ElseIf TANK_8.Name = TNAME Then
            CUSTOM = 8
            Dim tankWindow As TANK_8 = New TANK_8


            tankWindow.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Works like Label76_Click, except lselect is set to 20.
    ''' </summary>
    Sub Label80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label80.Click
        Dim muj_tekst, pos
        muj_tekst = Label80.Text
        pos = InStr(1, muj_tekst, " ")
        TNAME1 = Microsoft.VisualBasic.Left(muj_tekst, pos - 1)
        PATH = locpath + "\um_PROBE\GatewayPC_NET\" + TNAME1 + ".txt"
        lselect = 20
        DANE = IO.File.ReadAllLines(PATH)
        TNAME = (DANE(17))
        If TANK_1.Name = TNAME Then
            CUSTOM = 1
            Dim tankWindow As TANK_1 = New TANK_1


            tankWindow.Visible = True
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2
            Dim tankWindow As TANK_2 = New TANK_2


            tankWindow.Visible = True
        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3
            Dim tankWindow As TANK_3 = New TANK_3


            tankWindow.Visible = True
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4
            Dim tankWindow As TANK_4 = New TANK_4


            tankWindow.Visible = True
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5
            Dim tankWindow As TANK_5 = New TANK_5


            tankWindow.Visible = True
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6
            Dim tankWindow As TANK_6 = New TANK_6


            tankWindow.Visible = True
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7
            Dim tankWindow As TANK_7 = New TANK_7


            tankWindow.Visible = True
        ElseIf TANK_8.Name = TNAME Then
            CUSTOM = 8
            Dim tankWindow As TANK_8 = New TANK_8


            tankWindow.Visible = True
        End If
    End Sub

   
    Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Errors from Kill, such as a file that does not exist yet, are swallowed so that the
        ' first run still goes on.
        Try
            If TDformat = 0 Then
                Kill(locpath + "\um_PROBE\GatewayPC_NET\log/rtmp.txt")
            Else
                Kill(locpath + "\um_PROBE\GatewayPC_NET\log/rtmp.csv")
            End If
        Catch ex As Exception
        End Try
        If TDformat = 0 Then
            sefi = locpath + "\um_PROBE\GatewayPC_NET\log/rtmp.txt"
        Else
            sefi = locpath + "\um_PROBE\GatewayPC_NET\log/rtmp.csv"
        End If
        Dim file As System.IO.StreamWriter
        ' Append is False, so the file would be overwritten even if Kill had failed.
        file = New System.IO.StreamWriter(sefi, False)
        Dim SP, SP1 As String
        Dim i, Tname, Tname1
        Dim spacePos
        ' The time and date are read once, so every block in the report carries the same stamp.
        SP = Format(TimeOfDay, "HH:mm")
        SP1 = Format(Today, "MM/dd/yy")
        ' Each entry needs a space in its text, and items(i + 1) must hold at least four controls.
        ' These are written from Controls(3) down to Controls(0).
        For i = 0 To ListBox1.Items.Count - 1
            Tname = ListBox1.Items.Item(i)
            spacePos = InStr(1, Tname, " ")
            Tname1 = Microsoft.VisualBasic.Left(Tname, spacePos - 1)
            If TDformat = 1 Then
                ' In CSV mode the timestamp line starts with a single quote.
                file.WriteLine("'" + SP + "  " + SP1)
            Else
                file.WriteLine(SP + "  " + SP1)
            End If


            file.WriteLine("Tank Name = " & Tname1)
            file.WriteLine(items((i + 1)).Controls(3).Text)
            file.WriteLine(items((i + 1)).Controls(2).Text)
            file.WriteLine(items((i + 1)).Controls(1).Text)
            file.WriteLine(items((i + 1)).Controls(0).Text)
            ' A line of spaces separates one tank's block from the next.
            file.WriteLine("                                                   ")
        Next
        ' Closing flushes the written text to disk before SendMail is set and LOGRPRT runs.
        file.Close()
        SendMail = 1
        LOGRPRT()
        Button4.Focus()
        ListBox1.Select()

        Exit Sub


    End Sub
    ''' <summary>
    ''' Clicking the NOSDAT control hides it.
    ''' </summary>
    Private Sub NOSDAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NOSDAT.Click
        NOSDAT.Visible = False
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim SP, SP1 As String
        SP = Format(TimeOfDay, "HH:mm")
        SP1 = Format(Today, "MM/dd/yy")
        ' Whatever is typed is stored unchecked, including the empty string that Cancel returns.
        ' RPFLAG is set to 1 either way.
        startrp = InputBox("", "Enter report time in format HH:MM  e.g. 21:10")
        RPFLAG = 1
        Button5.Focus()
        ListBox1.Select()
    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim OKO
        OKO = InputBox("", "Enter Time Between Measurements in minutes")
        ' Cancel gives an empty string and is rejected here. Decimal input passes IsNumeric, so
        ' 1.5 later gives 90.
        If OKO = "" OrElse Not IsNumeric(OKO) Then
            MsgBox("Enter Time Between Measurements")
            Exit Sub
        End If
        ' Minutes times 60, e.g. 5 gives 300; non-numeric text is turned away above.
        ' Both values start out equal.
        rateTD = (60 * OKO)
        rateTDc = rateTD
    End Sub


    ''' <summary>
    ''' Process.Start opens the history file with its associated program. A missing file or no
    ''' associated program shows the error text in a message box.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            If TDformat = 0 Then
                System.Diagnostics.Process.Start(locpath + "\um_PROBE\GatewayPC_NET\log\Tanks_H.txt")
            Else
                System.Diagnostics.Process.Start(locpath + "\um_PROBE\GatewayPC_NET\log\Tanks_H.csv")
            End If
        Catch err As Exception
            MessageBox.Show(err.Message)
        End Try
    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the last-readings file the same way, choosing .txt or .csv by TDformat.
    ''' </summary>
    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            If TDformat = 0 Then
                System.Diagnostics.Process.Start(locpath + "\um_PROBE\GatewayPC_NET\log\Tanks_Last.txt")
            Else
                System.Diagnostics.Process.Start(locpath + "\um_PROBE\GatewayPC_NET\log\Tanks_Last.csv")
            End If
        Catch err As Exception
            MessageBox.Show(err.Message)
        End Try
    End Sub
End Class
