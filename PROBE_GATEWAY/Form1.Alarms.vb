' Checks the selected sensor's level against four operator setpoints and lets the operator edit
' those setpoints, the unit choice and the silence setting. Each setpoint button writes the
' entered value to a label, to a per-sensor array and to one line of a text file under locpath.
' The file line is indexed by SelSID0, and the unit flag is stored 100 lines further on. Timer3
' reads Label16 to Label19 back as its thresholds, latches ALARMFt per sensor, colours the
' matching tank bar and plays a sound unless silencef is set. The radar button splits a scaled
' value into two bytes in PICbuf.
Imports System.Text

Imports SymbolFactoryDotNet
Imports LarcomAndYoung.Windows.Forms.ReSize
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Delegate Sub myDelegate()

    ''' <summary>
    ''' Runs only when MODINI is 1. It finds the selected sensor's reading and the tank bar bound to
    ''' that sensor, then sets the bar colour and the latched flag ALARMFt(SelSID0).
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Dim tk As Integer, ix As Integer, t4 As Single, nString As String

        tk = 0
        If MODINI <> 1 Then Exit Sub
        ' The loop does not stop at the first hit, so the last row of Sensordb whose column 0
        ' equals SelSID0 is the one used. If no row matches, tf stays -1 and nothing is changed.
        Dim tf As Integer = -1
        For j As Integer = 0 To 20
            If Sensordb(j, 0) = SelSID0 Then
                tf = j
            End If
        Next
        If tf <> -1 Then
            ' a_units chooses reading column 22 (0) or column 23 (1). Any other value leaves t4 at
            ' 0.
            If a_units = 0 Then
                t4 = Sensordb(tf, 22)
            ElseIf a_units = 1 Then
                t4 = Sensordb(tf, 23)
            End If

            ' As with tf, the last matching item wins. If no item's ID matches, tk stays 0 and bar
            ' 0 is the one recoloured.
            For j As Integer = 1 To 20
                ix = InStr(1, CUSTOM_TANKS.items(j).Controls(4).Text, "=")

                If ix <> 0 Then
                    nString = Mid(CUSTOM_TANKS.items(j).Controls(4).Text, ix + 1, 2) ' get ID from Property string (after "=")

                    If nString = SelSID0 Then

                        tk = j
                    End If

                End If
            Next
            If dzwo(SelSID0) = 1 Then
                Dim flg1 As Boolean
                ' flg1 is always True, so each "flg1 = (test)" is just the test. The bands are
                ' tried top-down and the first true one wins. All comparisons are strict, so a t4
                ' exactly equal to a setpoint matches no band and leaves both colour and flag
                ' unchanged.
                flg1 = True
                If flg1 = (t4 < Convert.ToSingle(Label16.Text)) Then
                    ' A setpoint of 0 disables this alarm: the flag is cleared instead of raised.
                    If Convert.ToSingle(Label16.Text) <> 0 Then
                        If silencef = 0 Then My.Computer.Audio.Play(locpath & "\um_PROBE\GatewayPC_NET\notify.wav", AudioPlayMode.Background)
                        CUSTOM_TANKS.tbar(tk).FillColor = System.Drawing.Color.Red
                        ALARMFt(SelSID0) = 1
                    Else
                        ALARMFt(SelSID0) = 0
                        CUSTOM_TANKS.tbar(tk).FillColor = System.Drawing.Color.Blue
                    End If

                ElseIf flg1 = ((t4 > Convert.ToSingle(Label16.Text)) AndAlso (t4 < Convert.ToSingle(Label17.Text))) Then
                    ' Between the Label16 and Label17 points the flag is not changed, only shown,
                    ' which gives hysteresis. Example with Label16=10 and Label17=20: t4=8 raises
                    ' the alarm, and t4=15 keeps the bar red until t4 passes 20.
                    If ALARMFt(SelSID0) = 1 Then
                        CUSTOM_TANKS.tbar(tk).FillColor = System.Drawing.Color.Red
                    Else
                        CUSTOM_TANKS.tbar(tk).FillColor = System.Drawing.Color.Blue
                    End If
                ElseIf flg1 = ((t4 > Convert.ToSingle(Label17.Text)) AndAlso (t4 < Convert.ToSingle(Label18.Text))) Then
                    ' This middle band is the only place, apart from disabled setpoints, where a
                    ' latched alarm is cleared.
                    ALARMFt(SelSID0) = 0
                    CUSTOM_TANKS.tbar(tk).FillColor = System.Drawing.Color.Blue
                ElseIf flg1 = ((t4 > Convert.ToSingle(Label18.Text)) AndAlso (t4 < Convert.ToSingle(Label19.Text))) Then
                    ' Mirror of the first hold band, for the Label18 to Label19 range.
                    If ALARMFt(SelSID0) = 1 Then
                        CUSTOM_TANKS.tbar(tk).FillColor = System.Drawing.Color.Red
                    Else
                        CUSTOM_TANKS.tbar(tk).FillColor = System.Drawing.Color.Blue
                    End If
                ElseIf flg1 = (t4 > Convert.ToSingle(Label19.Text)) Then
                    If Convert.ToSingle(Label19.Text) <> 0 Then
                        If silencef = 0 Then My.Computer.Audio.Play(locpath & "\um_PROBE\GatewayPC_NET\notify.wav", AudioPlayMode.Background)
                        CUSTOM_TANKS.tbar(tk).FillColor = System.Drawing.Color.Red
                        ALARMFt(SelSID0) = 1
                    Else
                        ALARMFt(SelSID0) = 0
                        CUSTOM_TANKS.tbar(tk).FillColor = System.Drawing.Color.Blue
                    End If

                End If

            Else
                ' When dzwo is not 1 for this sensor, alarm checking is off and any latched alarm
                ' is cleared.
                ALARMFt(SelSID0) = 0
                CUSTOM_TANKS.tbar(tk).FillColor = System.Drawing.Color.Blue

            End If


        End If


    End Sub

    ''' <summary>
    ''' Asks for two values in turn: the ON point goes to Label16, HHalarm and HH_DAT.txt, and the
    ''' OFF point goes to Label17, Halarm and H_DAT.txt. The second prompt runs even if the first
    ''' was cancelled.
    ''' </summary>
    Private Sub Button14_Click_2(sender As Object, e As EventArgs) Handles Button14.Click
        Dim ss As Object
        Dim iResponse As Object
        Dim ss1 As Object
        iResponse = InputBox("", "Enter High ALARM ON POINT in inch or meter")
        ' Cancel returns "", which skips the save. Text that is not a number also skips the save.
        If iResponse <> "" Then
            ' AndAlso makes sure the ">= 0" comparison runs only on numeric text. Negative numbers
            ' are ignored.
            If IsNumeric(iResponse) AndAlso iResponse >= 0 Then
                Label16.Text = iResponse
                HHalarm(SelSID0) = iResponse
                ss = locpath + "\um_PROBE\GatewayPC_NET\HH_DAT.txt"
                ' The whole file is read and rewritten. It must already hold at least SelSID0+101
                ' lines, because both the value index and the unit index are written in place.
                Dim data As String() = System.IO.File.ReadAllLines(ss)
                data(SelSID0) = iResponse
                ' The unit flag comes from Check2 and also updates a_units, which changes the
                ' reading column that Timer3 compares.
                If Check2.CheckState = CheckState.Unchecked Then
                    a_units = 0
                    data(SelSID0 + 100) = System.Convert.ToString(0)
                    HHalarm(SelSID0 + 100) = 0
                ElseIf Check2.CheckState = CheckState.Checked Then
                    a_units = 1
                    data(SelSID0 + 100) = System.Convert.ToString(1)
                    HHalarm(SelSID0 + 100) = 1
                End If

                System.IO.File.WriteAllLines(ss, data)


            End If

        End If
        iResponse = InputBox("", "Enter High ALARM OFF POINT in inch or meter")
        If iResponse <> "" Then
            If IsNumeric(iResponse) AndAlso iResponse >= 0 Then
                Label17.Text = iResponse
                Halarm(SelSID0) = iResponse
                ss1 = locpath + "\um_PROBE\GatewayPC_NET\H_DAT.txt"
                Dim data As String() = System.IO.File.ReadAllLines(ss1)
                data(SelSID0) = iResponse
                If Check2.CheckState = CheckState.Unchecked _
            Then
                    a_units = 0
                    data(SelSID0 + 100) = System.Convert.ToString(0)
                    Halarm(SelSID0 + 100) = 0

                ElseIf Check2.CheckState = CheckState.Checked Then
                    a_units = 1
                    data(SelSID0 + 100) = System.Convert.ToString(1)
                    Halarm(SelSID0 + 100) = 1


                End If

                System.IO.File.WriteAllLines(ss1, data)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sets the Label17 setpoint on its own. Unlike the paired prompts, it stores the current
    ''' a_units as the unit line instead of reading Check2.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim ss As Object
        Dim iResponse As Object
        Dim FF() As String
        iResponse = InputBox("", "Enter ALARM_2 Setpoint in inch or meter")
        If iResponse <> "" Then
            If IsNumeric(iResponse) AndAlso iResponse >= 0 Then
                Label17.Text = iResponse
                Halarm(SelSID0) = iResponse

                ss = locpath + "\um_PROBE\GatewayPC_NET\H_DAT.txt"
                FF = System.IO.File.ReadAllLines(ss)
                FF(SelSID0) = iResponse
                FF(SelSID0 + 100) = System.Convert.ToString(a_units)
                System.IO.File.WriteAllLines(ss, FF)


            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets the Label18 setpoint in L_DAT.txt, with the unit line taken from a_units.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Dim ss1 As Object
        Dim iResponse As Object
        Dim FF() As String
        iResponse = InputBox("", "Enter ALARM_1 Setpoint in inch or meter")
        If iResponse <> "" Then
            If IsNumeric(iResponse) AndAlso iResponse >= 0 Then
                Label18.Text = iResponse
                Lalarm(SelSID0) = iResponse

                ss1 = locpath + "\um_PROBE\GatewayPC_NET\L_DAT.txt"
                FF = System.IO.File.ReadAllLines(ss1)
                FF(SelSID0) = iResponse
                FF(SelSID0 + 100) = System.Convert.ToString(a_units)
                System.IO.File.WriteAllLines(ss1, FF)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Low ON point goes to Label19, LLalarm and LL_DAT.txt. The following OFF prompt then sets
    ''' Label18 and L_DAT.txt, as Button17 does, but takes its unit from Check2.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim ss1 As Object
        Dim iResponse As Object
        Dim FF() As String
        iResponse = InputBox("", "Enter Low ALARM ON POINT in inch or meter")
        If iResponse <> "" Then
            If IsNumeric(iResponse) AndAlso iResponse >= 0 Then
                Label19.Text = iResponse
                LLalarm(SelSID0) = iResponse

                ss1 = locpath + "\um_PROBE\GatewayPC_NET\LL_DAT.txt"
                FF = System.IO.File.ReadAllLines(ss1)
                FF(SelSID0) = iResponse
                If Check2.CheckState = CheckState.Unchecked _
                    Then
                    a_units = 0
                    FF(SelSID0 + 100) = System.Convert.ToString(0)
                    LLalarm(SelSID0 + 100) = 0

                ElseIf Check2.CheckState = CheckState.Checked Then
                    a_units = 1
                    FF(SelSID0 + 100) = System.Convert.ToString(1)
                    LLalarm(SelSID0 + 100) = 1


                End If

                System.IO.File.WriteAllLines(ss1, FF)


            End If

        End If

        iResponse = InputBox("", "Enter Low ALARM OFF POINT in inch or meter")
        If iResponse <> "" Then
            If IsNumeric(iResponse) AndAlso iResponse >= 0 Then
                Label18.Text = iResponse
                Lalarm(SelSID0) = iResponse

                Dim ss As Object
                ss = locpath + "\um_PROBE\GatewayPC_NET\L_DAT.txt"
                Dim data As String() = System.IO.File.ReadAllLines(ss)
                data(SelSID0) = iResponse
                If Check2.CheckState = CheckState.Unchecked _
            Then
                    a_units = 0
                    data(SelSID0 + 100) = System.Convert.ToString(0)
                    Lalarm(SelSID0 + 100) = 0

                ElseIf Check2.CheckState = CheckState.Checked Then
                    a_units = 1
                    data(SelSID0 + 100) = System.Convert.ToString(1)
                    Lalarm(SelSID0 + 100) = 1


                End If
                System.IO.File.WriteAllLines(ss, data)


            End If

        End If
    End Sub

    ''' <summary>
    ''' Keeps a_units in step with the checkbox, so Timer3 switches reading columns as soon as the
    ''' box is toggled.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles Check2.CheckedChanged
        If Check2.CheckState = CheckState.Unchecked Then
            a_units = 0
        ElseIf Check2.CheckState = CheckState.Checked Then
            a_units = 1
        End If

    End Sub


    ''' <summary>
    ''' The button caption is the state: only the exact texts "Silence ON" and "Silence OFF" toggle
    ''' anything. silencef mutes Timer3's sound, and the per-sensor value is written to line SelSID0
    ''' of silence.txt.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles silen.Click
        Dim ss As Object
        If silen.Text = "Silence ON" Then
            silen.Text = "Silence OFF"
            silencef = 1
            ss = locpath + "\um_PROBE\GatewayPC_NET\silence.txt"
            Dim data As String() = System.IO.File.ReadAllLines(ss)
            data(SelSID0) = "1"
            silence_s(SelSID0) = 1
            System.IO.File.WriteAllLines(ss, data)
        ElseIf silen.Text = "Silence OFF" Then
            silen.Text = "Silence ON"
            silencef = 0
            ss = locpath + "\um_PROBE\GatewayPC_NET\silence.txt"
            Dim data As String() = System.IO.File.ReadAllLines(ss)
            data(SelSID0) = "0"
            silence_s(SelSID0) = 0
            System.IO.File.WriteAllLines(ss, data)

        End If
    End Sub

    Private Sub radar340_Click(sender As Object, e As EventArgs) Handles radar340.Click
        Dim ss As Long
        Dim cc As Integer
        Dim dl As Integer

        ' These two values are set before the ra check, so they change even when the method exits
        ' early.
        radarRange = 7
        factory_set = 1
        If ra = 0 Then Exit Sub
        Dim Level_Vl As Integer = 4080
        ' Example: ra=1 and rb=0 give 4080, which is hex "FF0".
        ss = ra * Level_Vl + rb


        ' cc takes the last two hex digits as the low byte, and dl takes all the digits before
        ' them. For "FF0", cc=&HF0=240 and dl=&HF=15, and 15*256+240=4080. Above &HFFFF, dl holds
        ' more than one byte.
        cc = Val("&H" & Microsoft.VisualBasic.Right(Hex(ss), 2))
        dl = Val("&H" & Microsoft.VisualBasic.Left(Hex(ss), Len(Hex(ss)) - 2))
        PICbuf(1) = cc
        PICbuf(2) = dl
    End Sub

    Private Sub MIDLEtank_Click(sender As Object, e As EventArgs) Handles MIDLEtank.Click
    End Sub

    ''' <summary>
    ''' Cancel or non-numeric text leaves TDformat unchanged.
    ''' </summary>
    Private Sub DataLoggingFileFormatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DataLoggingFileFormatToolStripMenuItem.Click
        Dim iResponse As Object
        iResponse = InputBox("", "Enter file format:1 for Excel, 0 for Text")
        If iResponse <> "" AndAlso IsNumeric(iResponse) Then
            ' The value is stored as entered. Only a number check is made, so it is not limited
            ' to 0 or 1.
            TDformat = iResponse
        End If


    End Sub

End Class
