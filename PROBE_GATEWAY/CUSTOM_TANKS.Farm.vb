' Shows up to 20 tank panels listed in TNK_IDX.txt under locpath. Each index line names a tank
' data file, and that file supplies the panel's caption, sensor ID, material, unit flag and tank
' type name. Picking a list entry sets shared values that start a Modbus read for that sensor.
' Timer1 then highlights the matching panel and copies arrpomiar(2) into its cutaway bar once
' MODINI is 1. Button1 rewrites the index without a named tank and reopens the form, and Button3
' clears the shared flags and hands control back to Form1.
Imports System.IO
Imports System.Threading

Partial Public Class CUSTOM_TANKS
    Inherits System.Windows.Forms.Form

    Friend WithEvents scanmsg As System.Windows.Forms.Label
    Friend WithEvents NOSDAT As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button

    ''' <summary>
    ''' Adding CS_NOCLOSE to the window class disables the caption's close box, so the form is left
    ''' through Button3 instead.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Const CS_NOCLOSE As Integer = &H200
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property

    Private Sub CUSTOM_TANKS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DANE() As Object
        Dim PATH As Object
        Dim TIDX As Object
        Dim DEVID As Object
        Dim ty As Object

        ' Sizes the form from the screen's working area, e.g. a 1920 x 1040 area gives 1280 x 650.
        Me.Width = CInt(My.Computer.Screen.WorkingArea.Width * 4 / 6)
        Me.Height = CInt(My.Computer.Screen.WorkingArea.Height * 5 / 8)
        ' Slots 1 to 20 pair each group box with a number in labels; slot n of items, labels and
        ' tbar all refer to the same panel.
        items(1) = GroupBox1
        labels(1) = 1
        items(2) = GroupBox2
        labels(2) = 8
        items(3) = GroupBox3
        labels(3) = 12
        items(4) = GroupBox4
        labels(4) = 16
        items(5) = GroupBox5
        labels(5) = 20
        items(6) = GroupBox6
        labels(6) = 24
        items(7) = GroupBox7
        labels(7) = 28
        items(8) = GroupBox8
        labels(8) = 32
        items(9) = GroupBox9
        labels(9) = 36
        items(10) = GroupBox10
        labels(10) = 40
        items(11) = GroupBox11
        labels(11) = 44
        items(12) = GroupBox12
        labels(12) = 48
        items(13) = GroupBox13
        labels(13) = 52
        items(14) = GroupBox14
        labels(14) = 56
        items(15) = GroupBox15
        labels(15) = 60
        items(16) = GroupBox16
        labels(16) = 64
        items(17) = GroupBox17
        labels(17) = 68
        items(18) = GroupBox18
        labels(18) = 72
        items(19) = GroupBox19
        labels(19) = 76
        items(20) = GroupBox20
        labels(20) = 80
        tbar(1) = CutawayControl1
        tbar(2) = CutawayControl2
        tbar(3) = CutawayControl3
        tbar(4) = CutawayControl4
        tbar(5) = CutawayControl5
        tbar(6) = CutawayControl6
        tbar(7) = CutawayControl7
        tbar(8) = CutawayControl8
        tbar(9) = CutawayControl9
        tbar(10) = CutawayControl10
        tbar(11) = CutawayControl11
        tbar(12) = CutawayControl12
        tbar(13) = CutawayControl13
        tbar(14) = CutawayControl14
        tbar(15) = CutawayControl15
        tbar(16) = CutawayControl16
        tbar(17) = CutawayControl17
        tbar(18) = CutawayControl18
        tbar(19) = CutawayControl19
        tbar(20) = CutawayControl20
        ' Bar 0, never shown, is the one Form1.Timer3 colours while the selected sensor has no tank here.
        tbar(0) = New SymbolFactoryDotNet.CutawayControl
        ' Panel children are reached by position (0 mass, 1 volume, 2 material, 3 level, 4
        ' caption), so this relies on the designer's child order.
        For ty = 1 To 20
            tbar(ty).Level = 0
            items(ty).Controls(1).Text = "Volume "
            items(ty).Controls(0).Text = "Mass "
            items(ty).Controls(3).Text = "Level "
            tanks_lst(ty) = ("0")
        Next ty
        tanks_lst(0) = "0"
        ty = 0
        ' Button3 resets custom_tanks_l to 0.
        custom_tanks_l = 1
        ' Each index line must start with the data file name followed by a space, because the name
        ' is cut at the first space.
        SR = New StreamReader(locpath & "\um_PROBE\GatewayPC_NET/TNK_IDX.txt")
        Do
            TIDX = SR.ReadLine
            tanks_lst(0) = TIDX
            ' A blank line compares equal to Nothing here and is skipped, but the loop stops only
            ' at end of file, where ReadLine returns Nothing.
            If TIDX <> Nothing Then
                DEVID = InStr(1, TIDX, " ")
                TNAME1 = Microsoft.VisualBasic.Left(TIDX, DEVID - 1)
                PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
                ' The data file needs at least 18 lines: 0 caption, 1 numeric sensor ID, 2
                ' material, 3 unit flag, 17 tank type name.
                DANE = File.ReadAllLines(PATH)
                TNAME = DANE(17)
                ' SensTabM is filled from 0 while panels start at 1, so tank k goes to
                ' SensTabM(k-1) and items(k).
                SensTabM(ty) = CInt(DANE(1))
                ty = ty + 1
                ' The caption is the name, a run of spaces and then "ID=" with the sensor ID.
                ' Timer1 finds the ID after "=", and Button1 rebuilds this text with Space(47) to
                ' match index lines.
                items(ty).Controls(4).Text = DANE(0) & "                                               ID=" & DANE(1)
                items(ty).Controls(2).Text = "Material: " & DANE(2)
                ' The list shows the caption, so the caption's first word must equal the data file
                ' name for ListBox1_Click to find the file.
                TIDX = items(ty).Controls(4).Text
                ListBox1.Items.Add(TIDX)
                ' SIUNITS is overwritten for every tank, so the last tank read sets it.
                SIUNITS = CInt(DANE(3))
                tankcpo = ty - 1
                Call ShowTank()
                My.Computer.Audio.Stop()
            End If
        Loop Until TIDX Is Nothing

        ' tankcnt is the number of index entries read; the index should hold at most 20, the
        ' number of panels filled above.
        tankcnt = ty
        SR.Close()

        ' The timer starts only after items and tbar are filled, because every tick reads all 20
        ' slots.
        Timer1.Enabled = True
        tankflg = 1
        ' The designer hides and disables DELETE, the only way to remove a tank.
        Button1.Visible = True : Button1.Enabled = True

    End Sub


    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim DANE() As Object
        Dim PATH As Object
        Dim TIDX As Object
        Dim idxLength As Object
        Dim location As Object


        ' Clearing or changing the list programmatically also raises SelectedIndexChanged; with no
        ' selected item the handler does nothing.
        TIDX = ListBox1.SelectedItem
        If TIDX <> Nothing Then
            TIDX = ListBox1.SelectedItem.ToString
            location = InStr(1, TIDX, " ")
            TNAME1 = Microsoft.VisualBasic.Left(TIDX, location - 1)
            PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
            DANE = File.ReadAllLines(PATH)
            TNAME = DANE(17)

            ' The ID is everything after the first "=". For "T1 ... ID=12", Right takes Len minus
            ' the "=" position characters, giving "12", and Convert.ToInt16 throws if that text is
            ' not a number.
            location = InStr(1, TIDX, "=")
            idxLength = Len(TIDX)
            TIDX = Convert.ToInt16(Microsoft.VisualBasic.Right(TIDX, idxLength - location))

            ' IDs 0, 1 and 3 and negative values are rejected.
            If (TIDX >= 2) And (TIDX <> 3) Then
                Me.Text = ("Sensor ID=" & TIDX)
                SelSID0 = TIDX
                ' SensorID is cleared, so Timer1 shows no panel as connected until SensorID again
                ' equals SelSID0 and MODINI becomes 1, which this handler resets to 0.
                SensorID = 0
                dzwonek = 0
                UploadFlag = 0
                modbFP = 21      'establish modbus read point for custom tanks    
                ModRTUready = 2 'MODBUS Query is in progress
                OutFlag = 0
                ' The list position matches the panel index minus one and the SensTabM index,
                ' because Load adds entries in panel order.
                Soffset = ListBox1.SelectedIndex
                SaveSoffset = Soffset
                Timeout = -1
                MODINI = 0
                DataReceived = 2
            Else
                MsgBox("INVALID ID")
            End If
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim DANE() As Object
        Dim lines() As String = New String(-1) {}
        Dim oline As String
        Dim stemp As String
        Dim i, xf As Integer
        Dim sTextFile As String
        Dim tkeep0 As String

        TopMost = False

        sTextFile = locpath & "\um_PROBE\GatewayPC_NET\"
        Dim dtemp As String
        ' An empty answer or Cancel leaves everything unchanged.
        dtemp = InputBox("", "NAME OF TANK TO REMOVE FROM LIST:")

        If dtemp <> "" Then

            DANE = File.ReadAllLines(sTextFile & "TNK_IDX.txt")
            tkeep0 = ""
            i = 0
            ' The first pass counts the index lines to keep: a line is kept when its list form is
            ' in ListBox1 and its leading name is not the typed name. Any other line marks that
            ' something will be dropped.
            For Each oline In DANE
                ' Each index line needs a space, because Mid with a length of -1 throws.
                xf = InStr(1, oline, " ")
                If ((ListBox1.Items.Contains(Replace(oline, "  ID=", Space(47) & "ID="))) And (Mid(oline, 1, xf - 1) <> dtemp)) Then
                    i = i + 1
                Else
                    tkeep0 = oline
                End If
            Next

            If tkeep0 <> "" Then
                ' The array is sized to the kept count, and a count of 0 gives an empty array,
                ' which writes an empty index.
                ReDim lines(i - 1)
                tkeep0 = ""
                i = 0
                For Each oline In DANE
                    xf = InStr(1, oline, " ")
                    If ((ListBox1.Items.Contains(Replace(oline, "  ID=", Space(47) & "ID="))) And (Mid(oline, 1, xf - 1) <> dtemp)) Then
                        lines(i) = oline
                        i = i + 1
                    Else
                        ' The typed name becomes the data file to delete.
                        tkeep0 = dtemp
                    End If

                Next
            Else
                ' When nothing was dropped, the index is rewritten unchanged, and the delete below
                ' targets a file named ".txt".
                lines = File.ReadAllLines(sTextFile & "TNK_IDX.txt")
            End If
            Try
                ' File.Delete raises no error for a missing file, so the message appears only when
                ' deletion fails for another reason.
                File.Delete(locpath & "\um_PROBE\GatewayPC_NET\" & tkeep0 & ".txt")
            Catch ex As Exception
                MsgBox("NO SUCH FILE")
            End Try
            File.WriteAllLines(sTextFile _
                & "TNK_IDX.txt", lines)

            ListBox1.Items.Clear()
            SR = New StreamReader(locpath & "\um_PROBE\GatewayPC_NET/TNK_IDX.txt")
            Do
                stemp = SR.ReadLine
                If ((stemp = Nothing) = False) And ((stemp <> dtemp) = True) Then
                    ListBox1.Items.Add(stemp)
                End If
            Loop Until stemp Is Nothing
            SR.Close()

            ' Closing disposes the default instance, so the Show below creates a new one whose
            ' Load reads the rewritten index.
            Close()
            cust_ref = 1
            ' The farm comes back with the new list before the tank windows' timers read its slots.
            My.Forms.CUSTOM_TANKS.Show()

        End If

    End Sub


    Private Sub CUSTOM_TANKS_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim iix As Object
        Dim indx As Integer
        For indx = 1 To 20
            ' A caption without "=" marks a panel with no tank loaded, and such panels and their
            ' bars are hidden.
            iix = InStr(1, items(indx).Controls(4).Text, "=")
            If iix <> 0 Then
                Dim SenID As Single
                ' Two characters after "=" are taken and converted to Single: "ID=7" gives 7,
                ' "ID=123" gives 12.
                SenID = Mid(items(indx).Controls(4).Text, iix + 1, 2)
                ' A panel is highlighted only when its ID equals both SensorID and SelSID0 and
                ' MODINI is 1. Every other loaded panel is reset to blank and WhiteSmoke on each
                ' tick.
                If ((SenID = SensorID) And (SenID = SelSID0) And (MODINI = 1)) Then
                    If ALARMFt(SenID) = 1 Then
                    Else
                    End If
                    items(indx).Visible = True
                    tbar(indx).Level = arrpomiar(2)
                    If SIUNITS = 0 Then
                        If (ETCdist > FTCdist) Then
                        Else
                        End If
                    Else
                        If (ETCdist > FTCdist) Then
                        Else
                        End If
                    End If
                    items(indx).Text = "connected"
                    items(indx).BackColor = Color.Yellow
                Else
                    items(indx).Text = ""
                    items(indx).BackColor = Color.WhiteSmoke
                End If
            Else
                items(indx).Visible = False
                tbar(indx).Visible = False
            End If
        Next
        ' hcollect runs once every rateTD ticks. For example, rateTD = 3 calls it on every third
        ' tick, and rateTDc must start between 1 and rateTD to reach zero.
        If rateTD <> 0 Then
            rateTDc = rateTDc - 1
            If rateTDc = 0 Then
                rateTDc = rateTD
                Call hcollect()
            End If
        End If
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Any value other than 1 becomes 1.
        If SIUNITS = 1 Then

            SIUNITS = 0
        Else
            SIUNITS = 1

        End If
        Button2.Focus()
        ListBox1.Select()
    End Sub

    Private Sub GroupBox12_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox12.Enter

    End Sub
    Private Sub AUTO_SCAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AUTO_SCAN.Click
        Dim nn As Object
        ' The button does nothing while scanDB is nonzero, and its caption serves as the on/off
        ' state.
        If scanDB = 0 Then
            If AUTO_SCAN.Text = "Auto Scan OFF" Then
                Form1.auto_scan_Click(0, e)
                nn = InputBox("", "Enter scan time in sec (min 5s, default=10s)")
                ' An empty or non-numeric entry gives 5 s, and values below 5 are raised to 5.
                If nn = "" OrElse Not IsNumeric(nn) Then
                    autoscanTM = 5
                    nn = 5
                ElseIf nn < 5 Then
                    autoscanTM = 5
                Else
                    ' Entering 3 stores 5 in autoscanTM but the caption shows "3s", because nn
                    ' keeps the typed value in that case.
                    autoscanTM = nn
                End If
                autoscanF = 1
                AUTO_SCAN.Text = ("Auto Scan ON  " & nn & "s")

            Else
                AUTO_SCAN.Text = ("Auto Scan OFF")
                ' Form1.auto_scan_Click is called in both branches, before the prompt when turning
                ' on and after the caption change when turning off.
                Form1.auto_scan_Click(0, e)
                autoscanF = 0
                UploadFlg0 = 1
            End If
            AUTO_SCAN.Focus()
            ListBox1.Select()
        End If
    End Sub

    Public Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clears the flags that Load set (custom_tanks_l, tankflg) and stops the timer before
        ' Form1 takes over. MODINI = 0 stops the tank windows and Form1.Timer3 reading the
        ' farm's slots once it has closed.
        CUSTOM = 0
        custom_tanks_l = 0
        Timer1.Enabled = False
        tankflg = 0
        MODINI = 0
        ' Form1's handler runs only after the flags above are cleared and the timer is stopped.
        Form1.Button3_Click(0, e)
    End Sub

    Public Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim lselm As Object
        lselm = Label1.Text
        lselect = 1
        Dim DEVID As Object
        DEVID = InStr(1, lselm, " ")
        TNAME1 = Microsoft.VisualBasic.Left(lselm, DEVID - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = File.ReadAllLines(PATH)
        TNAME = DANE(17)

        ' Reading My.Forms.TANK_n creates that default instance if none exists, so a failed match
        ' can still create up to eight unseen forms.
        If (My.Forms.TANK_1.Name = TNAME) Then
            CUSTOM = 1
            Dim ctank1 As New TANK_1
            ctank1.Visible = True
        ElseIf (My.Forms.TANK_2.Name = TNAME) Then
            CUSTOM = 2
            Dim ctank2 As New TANK_2
            ctank2.Visible = True
        ElseIf (My.Forms.TANK_3.Name = TNAME) Then
            CUSTOM = 3
            Dim ctank3 As New TANK_3
            ctank3.Visible = True

        ElseIf (My.Forms.TANK_4.Name = TNAME) Then
            CUSTOM = 4
            Dim ctank4 As New TANK_4
            ctank4.Visible = True
        ElseIf (My.Forms.TANK_5.Name = TNAME) Then
            CUSTOM = 5
            Dim ctank5 As New TANK_5
            ctank5.Visible = True
        ElseIf (My.Forms.TANK_6.Name = TNAME) Then
            CUSTOM = 6
            Dim ctank6 As New TANK_6
            ctank6.Visible = True
        ElseIf (My.Forms.TANK_7.Name = TNAME) Then
            CUSTOM = 7
            Dim ctank7 As New TANK_7
            ctank7.Visible = True
        ElseIf (My.Forms.TANK_8.Name = TNAME) Then
            CUSTOM = 8
            Dim ctank8 As New TANK_8
            ctank8.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as Label1_Click but reads Label8 and sets lselect to 2.
    ''' </summary>
    Public Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        Dim lselm As Object
        lselm = Label8.Text
        lselect = 2
        Dim DEVID As Object
        DEVID = InStr(1, lselm, " ")
        TNAME1 = Microsoft.VisualBasic.Left(lselm, DEVID - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = File.ReadAllLines(PATH)
        TNAME = DANE(17)
        If (My.Forms.TANK_1.Name = TNAME) Then
            CUSTOM = 1
            Dim ctank1 As New TANK_1
            ctank1.Visible = True
        ElseIf (My.Forms.TANK_2.Name = TNAME) Then
            CUSTOM = 2
            Dim ctank2 As New TANK_2
            ctank2.Visible = True
        ElseIf (My.Forms.TANK_3.Name = TNAME) Then
            CUSTOM = 3
            Dim ctank3 As New TANK_3
            ctank3.Visible = True
        ElseIf (My.Forms.TANK_4.Name = TNAME) Then
            CUSTOM = 4
            Dim ctank4 As New TANK_4
            ctank4.Visible = True
        ElseIf (My.Forms.TANK_5.Name = TNAME) Then
            CUSTOM = 5
            Dim ctank5 As New TANK_5
            ctank5.Visible = True
        ElseIf (My.Forms.TANK_6.Name = TNAME) Then
            CUSTOM = 6
            Dim ctank6 As New TANK_6
            ctank6.Visible = True
        ElseIf (My.Forms.TANK_7.Name = TNAME) Then
            CUSTOM = 7
            Dim ctank7 As New TANK_7
            ctank7.Visible = True
        ElseIf (My.Forms.TANK_8.Name = TNAME) Then
            CUSTOM = 8
            Dim ctank8 As New TANK_8
            ctank8.Visible = True
        End If
    End Sub
End Class
