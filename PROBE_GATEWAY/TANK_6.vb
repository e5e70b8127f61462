' Edits one custom tank record and computes that tank's level, volume and mass from live probe
' data. The record is a text file in locpath's um_PROBE\GatewayPC_NET folder, and its first seven
' lines hold the values of T_NAME, T_ID, T_MATERIAL, T_U, T_H, T_D and T_DENSITY, in that order.
' Load reads the file named by TNAME1, starts Timer1 and fills the fields through Button1_Click.
' Button2_Click writes the fields back and copies the dimensions into shared globals. On each
' tick, the Sensordb row whose ID matches T_ID is turned into heights, and the results go to this
' form and to the matching CUSTOM_TANKS entry. TANK6_FL is 1 from Load until FormClosing.
Imports System.IO
Public Class TANK_6
    ''' <summary>
    ''' Cylinder volume from the latest tick, in cubic feet when SIUNITS is 0 and in cubic metres
    ''' otherwise. It is converted to gallons or litres only for display.
    ''' </summary>
    Public volume As Single
    ''' <summary>
    ''' Scratch values for splitting a length in inches into whole feet and remaining inches.
    ''' Button2_Click also uses feet as a temporary for the parsed height and diameter.
    ''' </summary>
    Public feet, inch As Single
    Public flag As Integer

    ''' <summary>
    ''' Reset to 3.14 on every tick, so volumes come out about 0.05% below what Math.PI would give.
    ''' </summary>
    Public PI As Single
    Public SR As StreamReader
    Public SW As StreamWriter
    ''' <summary>
    ''' In CUSTOM 6 mode the window title comes from the record's first line and the output controls
    ''' are shown. GroupBox1 is visible but disabled, so its fields show values but accept no input.
    ''' The record file is read here and again inside Button1_Click.
    ''' </summary>
    Private Sub TANK_6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strArray() As String
        ' A missing file makes ReadAllLines throw out of Load. When CUSTOM is 6, an empty file
        ' makes strArray(0) fail.
        Dim path As Object = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        strArray = System.IO.File.ReadAllLines(path)

        If CUSTOM = 6 Then
            Me.Text = strArray(0)
            Me.TANK_VOLUME.Visible = True
            Me.VMETER.Visible = True
            Me.MASS.Visible = True
            Me.QMASS.Visible = True
            Me.Label10.Visible = True
            Me.Label11.Visible = True
            Me.FT_CALIB.Visible = True
            Me.ET_CALIB.Visible = True
            Me.Button1.Text = "UPDATE TANK DATA"
            Me.Button3.Visible = False
            Me.Button2.Visible = False
            Me.GroupBox1.Visible = True
            Me.GroupBox1.Enabled = False
        End If

        ' Timer ticks are handled on the UI thread only after Load returns, so the first tick
        ' already sees T_ID filled by the call below.
        Timer1.Enabled = True
        TANK6_FL = 1
        ' Passing 1 as sender reuses the button handler to load the seven fields. It also sets
        ' GroupBox1 visible in every mode.
        Button1_Click(1, e)
    End Sub

    ''' <summary>
    ''' Saves the seven edit fields. Nothing happens, and the form stays open, unless CheckTank_name
    ''' returns 1. Outside CUSTOM 6 a new record is built from the TANK_6.txt template, so template
    ''' lines after the seventh carry into the new file. In CUSTOM 6 the existing file named by
    ''' T_NAME is rewritten in place.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If CheckTank_name(T_NAME.Text) = 1 Then
            If CUSTOM <> 6 Then
                ' The template must have at least seven lines, because strArray is indexed 0 to 6
                ' and ReadAllLines returns one element per line.
                Dim path As Object = locpath & "\um_PROBE\GatewayPC_NET\TANK_6.txt"
                Dim strArray() As String
                strArray = System.IO.File.ReadAllLines(path)
                strArray(0) = T_NAME.Text
                strArray(1) = T_ID.Text
                strArray(2) = T_MATERIAL.Text
                strArray(3) = T_U.Text
                strArray(4) = T_H.Text
                strArray(5) = T_D.Text
                strArray(6) = T_DENSITY.Text

                ' The record is saved under the typed name, so WriteAllLines replaces any existing
                ' file of that name.
                path = locpath & "\um_PROBE\GatewayPC_NET\" & T_NAME.Text & ".txt"
                ' The ID is converted before the tank file is written. CInt throws on a
                ' non-numeric units flag, and by then the tank file is already written.
                tankid = CInt(strArray(1))
                System.IO.File.WriteAllLines(path, strArray)
                ' Each save appends one index line: the name, two spaces, "ID=", then tankid, for
                ' example "TankA  ID=7". Timer1_Tick reads IDs as the two characters after "=", so
                ' an ID of 123 would be seen there as 12.
                path = locpath & "\um_PROBE\GatewayPC_NET\TNK_IDX.txt"
                SW = System.IO.File.AppendText(path)
                SW.WriteLine(T_NAME.Text & "  ID=" & tankid)
                SW.Close()
                SIUNITS = CInt(strArray(3))
                ' Both branches store the typed values with no unit conversion, so wysokosc_6,
                ' srednica_6 and QM_6 hold whatever units were entered. A units value other than 0
                ' or 1 leaves them unchanged.
                If SIUNITS = 0 Then
                    feet = CSng(strArray(4))
                    wysokosc_6 = feet
                    feet = CSng(strArray(5))
                    srednica_6 = feet
                    QM_6 = CSng(strArray(6))
                ElseIf SIUNITS = 1 Then
                    feet = CSng(strArray(4))
                    wysokosc_6 = feet
                    feet = CSng(strArray(5))
                    srednica_6 = feet
                    QM_6 = CSng(strArray(6))
                End If

                MsgBox("Tank data added to custom data base")
            ElseIf CUSTOM = 6 Then
                ' In CUSTOM 6 mode the file named by the current T_NAME must already exist,
                ' because it is read before being rewritten, and its lines after the seventh are
                ' kept. No index line is appended in this branch.
                Dim path As Object = locpath & "\um_PROBE\GatewayPC_NET\" & T_NAME.Text & ".txt"
                Dim strArray() As String
                strArray = System.IO.File.ReadAllLines(path)
                strArray(0) = T_NAME.Text
                strArray(1) = T_ID.Text
                strArray(2) = T_MATERIAL.Text
                strArray(3) = T_U.Text
                strArray(4) = T_H.Text
                strArray(5) = T_D.Text
                strArray(6) = T_DENSITY.Text

                ' Here the file is written before the ID and units are converted, so a non-numeric
                ' T_ID or T_U throws only after the save.
                System.IO.File.WriteAllLines(path, strArray)
                tankid = CInt(strArray(1))
                SIUNITS = CInt(strArray(3))
                If SIUNITS = 0 Then
                    feet = CSng(strArray(4))
                    wysokosc_6 = feet
                    feet = CSng(strArray(5))
                    srednica_6 = feet
                    QM_6 = CSng(strArray(6))
                ElseIf SIUNITS = 1 Then
                    feet = CSng(strArray(4))
                    wysokosc_6 = feet
                    feet = CSng(strArray(5))
                    srednica_6 = feet
                    QM_6 = CSng(strArray(6))
                End If
            End If

            ' Reached only after the name check passes. Closing raises FormClosing, which stops
            ' Timer1 and clears TANK6_FL.
            Me.Close()
        End If


    End Sub

    ''' <summary>
    ''' Hides the edit group. Button1 shows it again and reloads the fields from the file, so
    ''' unsaved edits are dropped.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the record named by TNAME1, not the name currently typed, so the fields return to
    ''' the saved values. A file with fewer than seven lines makes the indexing below throw.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        GroupBox1.Visible = True


        Dim strArray() As String
        Dim path As Object = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        strArray = System.IO.File.ReadAllLines(path)
        T_NAME.Text = strArray(0)
        T_ID.Text = strArray(1)
        T_MATERIAL.Text = strArray(2)
        T_U.Text = strArray(3)
        T_H.Text = strArray(4)
        T_D.Text = strArray(5)
        T_DENSITY.Text = strArray(6)
    End Sub

    ''' <summary>
    ''' Does work only while MODINI is 1. It checks CUSTOM_TANKS entries 1 to 20 and runs the full
    ''' calculation for each entry whose ID equals T_ID, so the work repeats once per matching entry
    ''' on every tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        PI = 3.14
        Dim Jx, Jy, Kx, Ky, Density As Single
        Dim J As Object
        Dim Tname As String = ""
        Dim TFeet As Single
        Dim TMeter As Single
        Dim TVolume As String = ""
        Dim K1, K2 As Single
        Dim K As Object
        Dim PKT As Object
        Dim rPKT As Object
        Dim TD, TH, ThLevel1, ThLevel2 As Single
        Dim TOffset As Single
        If MODINI = 1 Then
            For J = 1 To 20

                ' The fifth control of each entry holds text with the ID after "=". InStr returns
                ' 0 when there is no "=", and such an entry is skipped.
                PKT = InStr(1, CUSTOM_TANKS.items(J).Controls.Item(4).Text, "=")

                If PKT <> 0 AndAlso IsNumeric(Mid(CUSTOM_TANKS.items(J).Controls.Item(4).Text, PKT + 1, 2)) Then
                    ' Only the two characters after "=" are read, so IDs are matched as at most
                    ' two digits. Entries whose two characters are not numeric are skipped.
                    rPKT = CSng(Mid(CUSTOM_TANKS.items(J).Controls.Item(4).Text, PKT + 1, 2))

                    If T_ID.Text <> "" Then
                        If T_ID.Text <> "" AndAlso IsNumeric(T_ID.Text) AndAlso T_ID.Text = rPKT Then

                            Dim index_tank As Object
                            index_tank = -1
                            ' Scans Sensordb rows 0 to 20 for a row whose column 0 equals the ID
                            ' and whose columns 22 and 23 are both nonzero. When several rows
                            ' qualify, the last one wins; -1 means none was found.
                            For K = 0 To 20
                                If Sensordb(K, 0) = rPKT And Sensordb(K, 23) <> 0 And Sensordb(K, 22) <> 0 Then
                                    index_tank = K
                                End If

                            Next

                            ' With no usable row the cutaway shows empty, and nothing below runs,
                            ' so the text boxes keep their previous values.
                            If index_tank = -1 Then
                                CutawayControl1.Level = 0
                            End If

                            If index_tank <> -1 Then
                                ' Column 24 drives the cutaway directly and does not depend on the
                                ' heights computed below.
                                CutawayControl1.Level = Sensordb(index_tank, 24)

                                Dim emptyDist, fullDist, Tdiameter, slope, sensorFrq As Single
                                Try
                                    ' Columns are stored scaled: column 2 and column 4 in
                                    ' hundredths, columns 3 and 5 in tenths, with sign flags in
                                    ' columns 19 and 20. Example for a listed probe type: column 2
                                    ' = 200, column 3 = 50 with column 19 = 0, and a reading of
                                    ' 105 above column 17 give (105 - 5) / 2 = 50 inches.
                                    slope = Sensordb(index_tank, 2) / 100
                                    If Sensordb(index_tank, 19) = 0 Then
                                        Kx = Sensordb(index_tank, 3) / 10
                                    Else
                                        Kx = -Sensordb(index_tank, 3) / 10
                                    End If
                                    Jx = Sensordb(index_tank, 4) / 100
                                    If Sensordb(index_tank, 20) = 0 Then
                                        Ky = Sensordb(index_tank, 5) / 10
                                    Else
                                        Ky = -Sensordb(index_tank, 5) / 10
                                    End If
                                    ' Column 1 selects the conversion. A zero gain yields Infinity
                                    ' or NaN in floating-point division rather than an exception.
                                    sensorFrq = Sensordb(index_tank, 1)
                                    ' Type 0 reads the same columns as three line segments, each
                                    ' inverted as (raw - intercept) / gain. Above column 17 it
                                    ' uses gain Kx and intercept Jx from columns 2 and 3. From
                                    ' column 18 up to column 17 it uses K1 and K2 from columns 6
                                    ' and 7. At or below column 18 it uses Ky and Jy from columns
                                    ' 4 and 5. The sign flags are overwritten and do not apply.
                                    If sensorFrq = 0 Then
                                        Kx = Sensordb(index_tank, 2) / 100
                                        Jx = Sensordb(index_tank, 3) / 100
                                        Ky = Sensordb(index_tank, 4) / 100
                                        Jy = Sensordb(index_tank, 5) / 10
                                        K1 = Sensordb(index_tank, 6) / 100
                                        K2 = Sensordb(index_tank, 7) / 10


                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Jx) / Kx
                                        ElseIf Sensordb(index_tank, 8) > Sensordb(index_tank, 18) And Sensordb(index_tank, 8) <= Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - K2) / K1
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Jy) / Ky
                                        End If

                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Jx) / Kx
                                        ElseIf Sensordb(index_tank, 9) > Sensordb(index_tank, 18) And Sensordb(index_tank, 9) <= Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - K2) / K1
                                        Else
                                            fullDist = (Sensordb(index_tank, 9) - Jy) / Ky
                                        End If

                                    ElseIf sensorFrq = 64 Then

                                        ' Each listed probe type uses the same two-segment
                                        ' inversion split at column 17: (raw - Kx) / slope above
                                        ' it, (raw - Ky) / Jx otherwise. A type not listed in this
                                        ' chain gives emptyDist and fullDist no new value.
                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Kx) / slope
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Ky) / Jx
                                        End If

                                        ' A raw column 9 of zero or below gives a fullDist of 0
                                        ' instead of a negative height. Column 8 has no such
                                        ' floor.
                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Kx) / slope
                                        ElseIf Sensordb(index_tank, 9) > 0 Then
                                            fullDist = (Sensordb(index_tank, 9) - Ky) / Jx
                                        Else
                                            fullDist = 0
                                        End If

                                    ElseIf sensorFrq = 69 Then

                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Kx) / slope
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Ky) / Jx
                                        End If

                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Kx) / slope
                                        ElseIf Sensordb(index_tank, 9) > 0 Then
                                            fullDist = (Sensordb(index_tank, 9) - Ky) / Jx
                                        Else
                                            fullDist = 0
                                        End If

                                    ElseIf sensorFrq = 80 Then


                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Kx) / slope
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Ky) / Jx
                                        End If

                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Kx) / slope
                                        ElseIf Sensordb(index_tank, 9) > 0 Then
                                            fullDist = (Sensordb(index_tank, 9) - Ky) / Jx
                                        Else
                                            fullDist = 0
                                        End If

                                    ElseIf sensorFrq = 148 Then

                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Kx) / slope
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Ky) / Jx
                                        End If

                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Kx) / slope
                                        ElseIf Sensordb(index_tank, 9) > 0 Then
                                            fullDist = (Sensordb(index_tank, 9) - Ky) / Jx
                                        Else
                                            fullDist = 0
                                        End If

                                    ElseIf sensorFrq = 51 Then

                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Kx) / slope
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Ky) / Jx
                                        End If

                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Kx) / slope
                                        ElseIf Sensordb(index_tank, 9) > 0 Then
                                            fullDist = (Sensordb(index_tank, 9) - Ky) / Jx
                                        Else
                                            fullDist = 0
                                        End If
                                    ElseIf sensorFrq = 45 Then

                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Kx) / slope
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Ky) / Jx
                                        End If

                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Kx) / slope
                                        ElseIf Sensordb(index_tank, 9) > 0 Then
                                            fullDist = (Sensordb(index_tank, 9) - Ky) / Jx
                                        Else
                                            fullDist = 0
                                        End If
                                    ElseIf sensorFrq = 25 Then


                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Kx) / slope
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Ky) / Jx
                                        End If

                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Kx) / slope
                                        ElseIf Sensordb(index_tank, 9) > 0 Then
                                            fullDist = (Sensordb(index_tank, 9) - Ky) / Jx
                                        Else
                                            fullDist = 0
                                        End If
                                    ElseIf sensorFrq = 15 Then

                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Kx) / slope
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Ky) / Jx
                                        End If

                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Kx) / slope
                                        ElseIf Sensordb(index_tank, 9) > 0 Then
                                            fullDist = (Sensordb(index_tank, 9) - Ky) / Jx
                                        Else
                                            fullDist = 0
                                        End If

                                    ElseIf sensorFrq = 17 Then

                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Kx) / slope
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Ky) / Jx
                                        End If

                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Kx) / slope
                                        ElseIf Sensordb(index_tank, 9) > 0 Then
                                            fullDist = (Sensordb(index_tank, 9) - Ky) / Jx
                                        Else
                                            fullDist = 0
                                        End If

                                    ElseIf sensorFrq = 16 Then

                                        If Sensordb(index_tank, 8) > Sensordb(index_tank, 17) Then
                                            emptyDist = (Sensordb(index_tank, 8) - Kx) / slope
                                        Else
                                            emptyDist = (Sensordb(index_tank, 8) - Ky) / Jx
                                        End If

                                        If Sensordb(index_tank, 9) > Sensordb(index_tank, 17) Then
                                            fullDist = (Sensordb(index_tank, 9) - Kx) / slope
                                        ElseIf Sensordb(index_tank, 9) > 0 Then
                                            fullDist = (Sensordb(index_tank, 9) - Ky) / Jx
                                        Else
                                            fullDist = 0
                                        End If

                                    End If


                                    ' emptyDist and fullDist are in inches. The imperial display
                                    ' splits them into whole feet and remaining inches: 150 inches
                                    ' shows as 12 feet 6.00 inches with TFeet 12.5. A negative
                                    ' reading shows 0 feet 0 inches, but TFeet and TOffset keep
                                    ' the negative value.
                                    If SIUNITS = 0 Then

                                        If emptyDist > 0 Then
                                            inch = emptyDist - Int(emptyDist / 12) * 12
                                            feet = Int(emptyDist / 12)
                                        Else
                                            inch = 0
                                            feet = 0
                                        End If
                                        ET_CALIB.Text = String.Format("{0:0}", feet) + " feet " + String.Format("{0:0.00}", inch) + " inches "
                                        TFeet = emptyDist / 12
                                        If fullDist > 0 Then
                                            inch = fullDist - Int(fullDist / 12) * 12
                                            feet = Int(fullDist / 12)
                                        Else
                                            inch = 0
                                            feet = 0
                                        End If
                                        FT_CALIB.Text = String.Format("{0:0}", feet) + " feet " + String.Format("{0:0.00}", inch) + " inches "
                                        TOffset = fullDist / 12
                                    Else
                                        ' Converts inches to centimetres, then to metres: 100
                                        ' inches becomes 254.001 cm and shows as 2.540 m.
                                        ' emptyDist and fullDist stay in centimetres afterwards.
                                        emptyDist = emptyDist * 2.54001
                                        inch = emptyDist
                                        TMeter = inch / 100
                                        ET_CALIB.Text = String.Format("{0:0.000}", TMeter) + " m "
                                        ' Tdiameter holds the rounded metre value of emptyDist,
                                        ' and the level step below compares it with TOffset.
                                        Tdiameter = Math.Round(TMeter, 3)
                                        fullDist = fullDist * 2.54001
                                        inch = fullDist
                                        TMeter = inch / 100
                                        FT_CALIB.Text = String.Format("{0:0.000}", TMeter) + " m "
                                        TOffset = Math.Round(TMeter, 3)
                                    End If
                                Catch ex As Exception
                                    ErrNum = 3
                                    ErrLog(ErrNum, ex.Message)
                                End Try

                                ' The global SIUNITS picks the display units, and T_U holds the
                                ' units the tank data were entered in. Feet become metres by
                                ' 0.3048 and lb/ft³ become kg/m³ by 16.01846. The reverse uses
                                ' 3.28084 and 0.062427. When none of the three cases holds, TD and
                                ' Density keep their earlier values. These conversions sit outside
                                ' the Try and are skipped unless T_U, T_H, T_D and T_DENSITY hold
                                ' numbers.
                                If Not (IsNumeric(T_U.Text) And IsNumeric(T_H.Text) And IsNumeric(T_D.Text) And IsNumeric(T_DENSITY.Text)) Then
                                ElseIf SIUNITS = 1 And Convert.ToSingle(T_U.Text) = 0 Then
                                    ' METRY

                                    TH = Convert.ToSingle(T_H.Text) * 0.3048
                                    TD = Convert.ToSingle(T_D.Text) * 0.3048
                                    Density = Convert.ToSingle(T_DENSITY.Text) * 16.01846

                                ElseIf SIUNITS = 0 And Convert.ToSingle(T_U.Text) = 1 Then
                                    ' STOPY
                                    TH = 3.28084 * Convert.ToSingle(T_H.Text)
                                    TD = 3.28084 * Convert.ToSingle(T_D.Text)
                                    Density = Convert.ToSingle(T_DENSITY.Text) * 0.062427
                                ElseIf SIUNITS = Convert.ToSingle(T_U.Text) Then
                                    ' tank write

                                    TH = Convert.ToSingle(T_H.Text)
                                    TD = Convert.ToSingle(T_D.Text)
                                    Density = Convert.ToSingle(T_DENSITY.Text)
                                End If

                                Dim ThLevel As String = ""

                                ' The fill height is the larger of the two readings minus the
                                ' probe offset in column 22, which is in inches. Example:
                                ' emptyDist 150 and column 22 of 6 give 12.5 - 0.5 = 12 feet,
                                ' shown as 12Ft 0.0inch. When neither reading reaches the offset,
                                ' ThLevel stays empty and ThLevel2 is not set.
                                If SIUNITS = 0 Then
                                    If TFeet >= TOffset And TFeet - Sensordb(index_tank, 22) / 12 >= 0 Then
                                        ThLevel2 = TFeet - Sensordb(index_tank, 22) / 12
                                        ThLevel1 = emptyDist - Sensordb(index_tank, 22)
                                        If ThLevel1 > 0 Then
                                            inch = ThLevel1 - Int(ThLevel1 / 12) * 12
                                            feet = Int(ThLevel1 / 12)
                                        Else
                                            inch = 0
                                            feet = 0
                                        End If
                                        ThLevel = String.Format("{0:0}", feet) + "Ft " + String.Format("{0:0.0}", inch) + "inch"

                                    Else
                                        If TFeet < TOffset And TOffset - Sensordb(index_tank, 22) / 12 >= 0 Then
                                            ThLevel2 = TOffset - Sensordb(index_tank, 22) / 12
                                            ThLevel1 = fullDist - Sensordb(index_tank, 22)

                                            If ThLevel1 > 0 Then
                                                inch = ThLevel1 - Int(ThLevel1 / 12) * 12
                                                feet = Int(ThLevel1 / 12)
                                            Else
                                                inch = 0
                                                feet = 0
                                            End If
                                            ThLevel = String.Format("{0:0}", feet) + "Ft " + String.Format("{0:0.0}", inch) + "inch"
                                        End If
                                    End If
                                Else
                                    ' Column 23 is subtracted directly from metres, so it is
                                    ' treated as metres here. A reading of 2.540 with column 23 =
                                    ' 0.5 shows 2.040 meter.
                                    If Tdiameter >= TOffset And Tdiameter - Sensordb(index_tank, 23) >= 0 Then
                                        ThLevel2 = Tdiameter - Sensordb(index_tank, 23)
                                        ThLevel = String.Format("{0:0.000}", Tdiameter - Sensordb(index_tank, 23)) + " meter"
                                    Else
                                        If Tdiameter < TOffset And TOffset - Sensordb(index_tank, 23) >= 0 Then
                                            ThLevel2 = TOffset - Sensordb(index_tank, 23)
                                            ThLevel = String.Format("{0:0.000}", TOffset - Sensordb(index_tank, 23)) + " meter"
                                        End If
                                    End If

                                End If


                                ' Cylinder volume is pi·D²/4·level, rounded to five decimals
                                ' through a string. TD 10 and level 12 give 942 cubic feet, shown
                                ' as 7046.65 US gal. Under SI, TD 3 and level 2 give 14.13 cubic
                                ' metres, shown as 14130.00 liter.
                                volume = CSng(String.Format("{0:0.00000}", (PI * (TD ^ 2 / 4) * ThLevel2)))

                                ' Mass is volume times Density, so Density must be per cubic foot
                                ' or per cubic metre, matching SIUNITS. Tname carries the mass
                                ' text, not a name, into the update below.
                                If SIUNITS = 0 Then
                                    VMETER.Text = String.Format("{0:0.00}", volume * 7.48052) + " US gal"
                                    TVolume = VMETER.Text
                                    QMASS.Text = String.Format("{0:0.00}", volume * Density) + " pound"
                                    Tname = QMASS.Text
                                Else
                                    VMETER.Text = String.Format("{0:0.00}", volume * 1000) + " liter"
                                    TVolume = VMETER.Text
                                    QMASS.Text = String.Format("{0:0.00}", volume * Density) + " kg"
                                    Tname = QMASS.Text
                                End If
                                ' ListBox1 row K maps to CUSTOM_TANKS.items(K + 1), because items
                                ' is numbered from 1 as in the outer loop. The ID is again the two
                                ' characters after "="; a row with no "=" gets 0 from InStr, so
                                ' its first two characters are read instead.
                                For K = 0 To CUSTOM_TANKS.ListBox1.Items.Count - 1
                                    Dim NAZWA As Object
                                    Dim NUMER As Object
                                    Dim N_TKA As Object
                                    NAZWA = CUSTOM_TANKS.ListBox1.Items.Item(K)
                                    N_TKA = InStr(1, NAZWA, "=")
                                    NUMER = Mid(NAZWA, N_TKA + 1, 2)

                                    ' Controls 1, 0 and 3 of the entry receive volume, mass and
                                    ' level. An empty ThLevel still overwrites the level text,
                                    ' leaving just "Level ".
                                    If NUMER = Sensordb(index_tank, 0) And VMETER.Text <> "" And Sensordb(index_tank, 23) <> 0 And Sensordb(index_tank, 22) <> 0 Then
                                        CUSTOM_TANKS.items(K + 1).Controls.Item(1).Text = "Volume " + TVolume
                                        CUSTOM_TANKS.items(K + 1).Controls.Item(0).Text = "Mass " + Tname
                                        CUSTOM_TANKS.items(K + 1).Controls.Item(3).Text = "Level " + ThLevel
                                    End If

                                Next

                            End If

                        End If


                    End If

                End If

            Next J
        End If


    End Sub

    ''' <summary>
    ''' Stops the calculations and clears TANK6_FL.
    ''' </summary>
    Private Sub TANK_6_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Timer1.Enabled = False
        TANK6_FL = 0
    End Sub

    Private Sub TANK_6_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown


    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, so FormClosing is not raised and Timer1 keeps updating
    ''' CUSTOM_TANKS while the form is hidden. Button5 and Button6 hide the form the same way.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' While lselect is below tankcnt, case N calls the CUSTOM_TANKS label handler numbered 8 + 4N,
    ''' up to Label80_Click. For example, lselect 3 gives N = 2 and Label16_Click. Values of N
    ''' outside 0 to 19 match no case and leave the form shown.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim N As Integer

        If lselect < tankcnt Then

            N = lselect - 1

            Select Case N


                Case 0

                    Me.Visible = False
                    CUSTOM_TANKS.Label8_Click(1, e)


                Case 1

                    Me.Visible = False
                    CUSTOM_TANKS.Label12_Click(1, e)


                Case 2

                    Me.Visible = False
                    CUSTOM_TANKS.Label16_Click(1, e)
                Case 3

                    Me.Visible = False
                    CUSTOM_TANKS.Label20_Click(1, e)
                Case 4
                    Me.Visible = False
                    CUSTOM_TANKS.Label24_Click(1, e)

                Case 5


                    Me.Visible = False
                    CUSTOM_TANKS.Label28_Click(1, e)

                Case 6


                    Me.Visible = False
                    CUSTOM_TANKS.Label32_Click(1, e)

                Case 7


                    Me.Visible = False
                    CUSTOM_TANKS.Label36_Click(1, e)

                Case 8


                    Me.Visible = False
                    CUSTOM_TANKS.Label40_Click(1, e)

                Case 9


                    Me.Visible = False
                    CUSTOM_TANKS.Label44_Click(1, e)
                Case 10


                    Me.Visible = False
                    CUSTOM_TANKS.Label48_Click(1, e)

                Case 11


                    Me.Visible = False
                    CUSTOM_TANKS.Label52_Click(1, e)
                Case 12


                    Me.Visible = False
                    CUSTOM_TANKS.Label56_Click(1, e)
                Case 13


                    Me.Visible = False
                    CUSTOM_TANKS.Label60_Click(1, e)
                Case 14


                    Me.Visible = False
                    CUSTOM_TANKS.Label64_Click(1, e)
                Case 15


                    Me.Visible = False
                    CUSTOM_TANKS.Label68_Click(1, e)
                Case 16


                    Me.Visible = False
                    CUSTOM_TANKS.Label72_Click(1, e)
                Case 17


                    Me.Visible = False
                    CUSTOM_TANKS.Label76_Click(1, e)
                Case 18


                    Me.Visible = False
                    CUSTOM_TANKS.Label80_Click(1, e)

                Case 19

                    Me.Visible = False
                    CUSTOM_TANKS.Label80_Click(1, e)

            End Select
        End If

    End Sub

    ''' <summary>
    ''' For cases 2 to 19, case N calls the handler that Button5 calls for case N - 2; for example,
    ''' lselect 4 gives case 3 and Label12_Click. Cases 0 and 1 both call Label1_Click. There is no
    ''' tankcnt check, and an lselect outside 1 to 20 matches no case.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Select Case lselect - 1
            Case 0
                Me.Visible = False
                CUSTOM_TANKS.Label1_Click(1, e)

            Case 1
                Me.Visible = False
                CUSTOM_TANKS.Label1_Click(1, e)
            Case 2
                Me.Visible = False
                CUSTOM_TANKS.Label8_Click(1, e)
            Case 3
                Me.Visible = False
                CUSTOM_TANKS.Label12_Click(1, e)
            Case 4
                Me.Visible = False
                CUSTOM_TANKS.Label16_Click(1, e)
            Case 5
                Me.Visible = False
                CUSTOM_TANKS.Label20_Click(1, e)
            Case 6
                Me.Visible = False
                CUSTOM_TANKS.Label24_Click(1, e)
            Case 7
                Me.Visible = False
                CUSTOM_TANKS.Label28_Click(1, e)
            Case 8

                Me.Visible = False
                CUSTOM_TANKS.Label32_Click(1, e)
            Case 9

                Me.Visible = False
                CUSTOM_TANKS.Label36_Click(1, e)
            Case 10
                Me.Visible = False
                CUSTOM_TANKS.Label40_Click(1, e)
            Case 11
                Me.Visible = False
                CUSTOM_TANKS.Label44_Click(1, e)
            Case 12
                Me.Visible = False
                CUSTOM_TANKS.Label48_Click(1, e)
            Case 13
                Me.Visible = False
                CUSTOM_TANKS.Label52_Click(1, e)
            Case 14
                Me.Visible = False
                CUSTOM_TANKS.Label56_Click(1, e)
            Case 15
                Me.Visible = False
                CUSTOM_TANKS.Label60_Click(1, e)
            Case 16
                Me.Visible = False
                CUSTOM_TANKS.Label64_Click(1, e)
            Case 17
                Me.Visible = False
                CUSTOM_TANKS.Label68_Click(1, e)
            Case 18
                Me.Visible = False
                CUSTOM_TANKS.Label72_Click(1, e)
            Case 19
                Me.Visible = False
                CUSTOM_TANKS.Label76_Click(1, e)

        End Select


        Dim N As Integer
    End Sub
End Class
