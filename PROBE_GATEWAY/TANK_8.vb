' Shows one custom tank's stored definition and, on a timer, turns that tank's live sensor
' readings into level, volume and mass. The definition is a text file under locpath with at least
' nine lines. Load reads it into the text boxes through Button1_Click, then starts Timer1 and sets
' TANK8_FL, which FormClosing clears again. Each tick matches the ID in T_ID against the
' CUSTOM_TANKS overview slots and the global Sensordb table, then scales the row's two raw
' readings to heights by its unit code. It subtracts an offset from the table, applies the
' dimension boxes to a pyramid-plus-prism volume, and writes the results both here and into the
' matching overview slot. Button2_Click writes the boxes back to disk and into shared globals, and
' Button5 and Button6 hand control to CUSTOM_TANKS label handlers chosen by lselect.
Imports System.IO
Public Class TANK_8

    ''' <summary>
    ''' Scratch values shared by the methods. volume holds the last computed volume in cubic display
    ''' units. feet and inch hold an inch count split for display. Button2_Click also uses feet as a
    ''' Single conversion step before copying text values into the global tank dimensions.
    ''' </summary>
    Public volume, feet, inch As Single
    Public flag As Integer
    Public PI As Single
    Public SR As StreamReader
    ''' <summary>
    ''' Opened in Button2_Click only to append one line to the tank index file, and closed right
    ''' after.
    ''' </summary>
    Public SW As StreamWriter

    ''' <summary>
    ''' Runs once when the form opens. In CUSTOM mode 8 the form becomes a read-only monitor: the
    ''' title comes from the file, the calibration, volume and mass outputs are shown, the save and
    ''' hide buttons are hidden, and the data group is disabled. In every mode it starts the timer,
    ''' raises TANK8_FL and fills the boxes through Button1_Click.
    ''' </summary>
    Private Sub TANK_8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The path is built from locpath and the global TNAME1. File.ReadAllLines throws if that
        ' file is missing, and the rest of this handler, including starting the timer, is then
        ' skipped.
        Dim tnk As String = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"

        Dim items() As Object = File.ReadAllLines(tnk)
        If CUSTOM = 8 Then
            ' The first line of the tank file is the tank name, the same line Button1_Click puts
            ' into T_NAME.
            Me.Text = items(0)
            TANK_VOLUME.Visible = True
            VMETER.Visible = True
            MASS.Visible = True
            QMASS.Visible = True
            Label10.Visible = True
            Label11.Visible = True
            FT_CALIB.Visible = True
            ET_CALIB.Visible = True
            Button1.Text = "TANK DATA"
            Button3.Visible = False
            Button2.Visible = False
            GroupBox1.Visible = True
            ' Visible but disabled, so the boxes show the file values and cannot be edited in this
            ' mode.
            GroupBox1.Enabled = False
        End If

        Timer1.Enabled = True
        ' TANK8_FL stays 1 while the form exists. TANK_8_FormClosing sets it back to 0, but
        ' Button4 only hides the form and leaves both the flag and the timer running.
        TANK8_FL = 1

        ' The click handler is called directly so the nine text boxes hold the file values before
        ' the first tick. The tick reads T_ID and the dimension boxes, and while T_ID is empty it
        ' matches no slot.
        Button1_Click(1, e)
    End Sub
    ''' <summary>
    ''' Recomputes the display for the tank whose ID is in T_ID. It finds the overview slot with
    ''' that ID, then its sensor row, and turns the raw readings in columns 8 and 9 into heights. It
    ''' then formats them, subtracts the table offset, computes volume and mass from the dimension
    ''' boxes, and copies the results into the slot. Procedure-level locals start at 0 on each tick,
    ''' so a value that no branch sets stays 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        PI = 3.14
        Dim ml, i, m, slotId As Object
        Dim TOLEVEL_EMPTY1, TOLEVEL_EMPTY3, TOLEVEL_FULL1, TOLEVEL_FULL3 As Single
        Dim TOLEVEL_EMPTY_M, TOLEVEL_FULL_M, fv, f_value, height, height_tr, vtr, qtr As Single
        Dim vm, vf, h_l, h_f, w_k, w_min, qf, Ws, f_value_str As Single
        Dim sensorRow As Object
        Dim lstr As String = ""
        Dim lvstr As String = ""
        Dim slevel As String
        ' MODINI is a global gate. While it is not 1, each tick does nothing and every output
        ' keeps its last text.
        If MODINI = 1 Then
            ' Scans overview slots 1 to 20. Each slot's control 4 holds text with "=" followed by
            ' a two-character tank ID. Slots without "=" or without a numeric ID are skipped.
            For i = 1 To 20    'TANK selection step 1
                ' ml is the 1-based position of the first '=' in the slot text, or 0 if there is
                ' none. The ID is read from the up to two characters after it, so "ID=07" and
                ' "ID=7" both give 7.
                ml = InStr(1, CUSTOM_TANKS.items(i).Controls.Item(4).Text, "=")
                If ml <> 0 AndAlso IsNumeric(Mid(CUSTOM_TANKS.items(i).Controls.Item(4).Text, ml + 1, 2)) Then
                    slotId = CSng(Mid(CUSTOM_TANKS.items(i).Controls.Item(4).Text, ml + 1, 2))
                    If T_ID.Text <> "" Then
                        ' T_ID.Text is a string and slotId a Single, so the comparison is numeric:
                        ' a box text of 05 matches slot ID 5.
                        If T_ID.Text <> "" AndAlso IsNumeric(T_ID.Text) AndAlso T_ID.Text = slotId Then  'we know the custom tank ID
                            sensorRow = -1
                            ' Scans rows 0 to 20 without stopping early, so when several rows
                            ' carry this ID and both offsets, the last one wins. Rows whose column
                            ' 22 or column 23 is 0 are never chosen, so the later offset columns
                            ' are always nonzero.
                            For m = 0 To 20          'sensor data base
                                If Sensordb(m, 0) = slotId And Sensordb(m, 23) <> 0 And Sensordb(m, 22) <> 0 Then
                                    sensorRow = m
                                End If
                            Next
                            ' With no usable row the cutaway graphic is zeroed. The slot's outputs
                            ' and this form's calibration, volume and mass boxes keep whatever
                            ' they showed before.
                            If sensorRow = -1 Then CutawayControl1.Level = 0
                            If sensorRow <> -1 Then
                                ' Column 24 is shown as it stands, without the scaling applied to
                                ' columns 8 and 9.
                                CutawayControl1.Level = Sensordb(sensorRow, 24)  'trendline pressure
                                Try
                                    ' Calibration for the two-segment codes. vm and vf are slopes
                                    ' stored times 100, and the two intercepts are stored times 10
                                    ' with their sign held in columns 19 and 20, where nonzero
                                    ' means negative. Example: column 2 = 250, column 3 = 40 and
                                    ' column 19 = 1 give a slope of 2.5 and an intercept of -4.
                                    vm = Sensordb(sensorRow, 2) / 100
                                    If Sensordb(sensorRow, 19) = 0 Then
                                        TOLEVEL_EMPTY_M = Sensordb(sensorRow, 3) / 10
                                    Else
                                        TOLEVEL_EMPTY_M = -Sensordb(sensorRow, 3) / 10
                                    End If
                                    vf = Sensordb(sensorRow, 4) / 100
                                    If Sensordb(sensorRow, 20) = 0 Then
                                        TOLEVEL_FULL_M = Sensordb(sensorRow, 5) / 10
                                    Else
                                        TOLEVEL_FULL_M = -Sensordb(sensorRow, 5) / 10
                                    End If

                                    ' Column 1 selects the conversion. Code 0 uses a three-segment
                                    ' line, and codes 64, 69, 80, 148, 51, 45, 25, 15, 17 and 16
                                    ' all use the same two-segment line. Any other code leaves
                                    ' height and height_tr at their earlier value.
                                    f_value = Sensordb(sensorRow, 1)
                                    If f_value = 0 Then  'vol
                                        ' For code 0 the same columns are scaled differently:
                                        ' column 3 is divided by 100, not 10, and its sign flag is
                                        ' ignored. Columns 6 and 7 supply a middle segment.
                                        vtr = Sensordb(sensorRow, 2) / 100
                                        TOLEVEL_EMPTY1 = Sensordb(sensorRow, 3) / 100
                                        qtr = Sensordb(sensorRow, 4) / 100
                                        TOLEVEL_FULL1 = Sensordb(sensorRow, 5) / 10
                                        TOLEVEL_EMPTY3 = Sensordb(sensorRow, 6) / 100
                                        TOLEVEL_FULL3 = Sensordb(sensorRow, 7) / 10
                                        ' Three-segment lookup on the raw reading x in column 8.
                                        ' Above the column 17 breakpoint it uses (x - col3/100) /
                                        ' (col2/100). Above column 18 up to and including column
                                        ' 17 it uses (x - col7/10) / (col6/100). At or below
                                        ' column 18 it uses (x - col5/10) / (col4/100). Example: x
                                        ' = 500, col17 = 400, col3 = 1000 and col2 = 200 give (500
                                        ' - 10) / 2 = 245.
                                        If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                            height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY1) / vtr
                                        Else
                                            If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 18) And Sensordb(sensorRow, 8) <= Sensordb(sensorRow, 17) Then
                                                height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL3) / TOLEVEL_EMPTY3
                                            Else
                                                height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL1) / qtr
                                            End If
                                        End If
                                        ' The same three segments are applied to the second
                                        ' reading in column 9, giving height_tr.
                                        If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                            height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY1) / vtr
                                        Else
                                            If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 18) And Sensordb(sensorRow, 9) <= Sensordb(sensorRow, 17) Then
                                                height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL3) / TOLEVEL_EMPTY3
                                            Else
                                                height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL1) / qtr
                                            End If
                                        End If
                                    Else

                                        ' Two-segment lookup. Readings above column 17 use the
                                        ' empty-side line (x - TOLEVEL_EMPTY_M) / vm, and the rest
                                        ' use the full-side line with vf. Example: x = 20, col17 =
                                        ' 10, vm = 2.5 and TOLEVEL_EMPTY_M = -4 give (20 + 4) /
                                        ' 2.5 = 9.6.
                                        If f_value = 64 Then   'Hz
                                            If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                                height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY_M) / vm
                                            Else
                                                height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL_M) / vf
                                            End If
                                            If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                                height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY_M) / vm
                                            Else
                                                ' Only for the second reading, a value at or below 0
                                                ' in the lower segment is forced to 0 instead of
                                                ' being run through the line. The first reading has
                                                ' no such guard, so it can come out negative.
                                                If Sensordb(sensorRow, 9) > 0 Then
                                                    height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL_M) / vf
                                                Else
                                                    height_tr = 0
                                                End If
                                            End If

                                        Else
                                            ' This branch and every one nested below it repeat the
                                            ' code-64 arithmetic unchanged; only the unit code
                                            ' tested differs. A change to the formula must
                                            ' therefore be made in each branch.
                                            If f_value = 69 Then 'Vin direct measurement
                                                If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                                    height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY_M) / vm
                                                Else
                                                    height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL_M) / vf
                                                End If
                                                If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                                    height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY_M) / vm
                                                Else
                                                    If Sensordb(sensorRow, 9) > 0 Then
                                                        height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL_M) / vf
                                                    Else
                                                        height_tr = 0
                                                    End If
                                                End If

                                            Else
                                                If f_value = 80 Then  'bar
                                                    If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                                        height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY_M) / vm
                                                    Else
                                                        height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL_M) / vf
                                                    End If
                                                    If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                                        height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY_M) / vm
                                                    Else
                                                        If Sensordb(sensorRow, 9) > 0 Then
                                                            height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL_M) / vf
                                                        Else
                                                            height_tr = 0
                                                        End If
                                                    End If

                                                Else
                                                    If f_value = 148 Then   'kPa
                                                        If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                                            height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY_M) / vm
                                                        Else
                                                            height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL_M) / vf
                                                        End If
                                                        If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                                            height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY_M) / vm
                                                        Else
                                                            If Sensordb(sensorRow, 9) > 0 Then
                                                                height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL_M) / vf
                                                            Else
                                                                height_tr = 0
                                                            End If
                                                        End If

                                                    Else
                                                        If f_value = 51 Then ' ft  H2O
                                                            If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                                                height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY_M) / vm
                                                            Else
                                                                height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL_M) / vf
                                                            End If
                                                            If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                                                height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY_M) / vm
                                                            Else
                                                                If Sensordb(sensorRow, 9) > 0 Then
                                                                    height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL_M) / vf
                                                                Else
                                                                    height_tr = 0
                                                                End If
                                                            End If

                                                        Else
                                                            If f_value = 45 Then   'mm  H20
                                                                If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                                                    height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY_M) / vm
                                                                Else
                                                                    height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL_M) / vf
                                                                End If
                                                                If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                                                    height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY_M) / vm
                                                                Else
                                                                    If Sensordb(sensorRow, 9) > 0 Then
                                                                        height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL_M) / vf
                                                                    Else
                                                                        height_tr = 0
                                                                    End If
                                                                End If

                                                            Else
                                                                If f_value = 25 Then   ' ft  H2O
                                                                    If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                                                        height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY_M) / vm
                                                                    Else
                                                                        height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL_M) / vf
                                                                    End If
                                                                    If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                                                        height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY_M) / vm
                                                                    Else
                                                                        If Sensordb(sensorRow, 9) > 0 Then
                                                                            height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL_M) / vf
                                                                        Else
                                                                            height_tr = 0
                                                                        End If
                                                                    End If
                                                                Else
                                                                    If f_value = 15 Then      'mm H2O
                                                                        If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                                                            height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY_M) / vm
                                                                        Else
                                                                            height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL_M) / vf
                                                                        End If
                                                                        If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                                                            height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY_M) / vm
                                                                        Else
                                                                            If Sensordb(sensorRow, 9) > 0 Then
                                                                                height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL_M) / vf
                                                                            Else
                                                                                height_tr = 0
                                                                            End If
                                                                        End If

                                                                    Else
                                                                        If f_value = 17 Then   ' ft  H2O
                                                                            If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                                                                height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY_M) / vm
                                                                            Else
                                                                                height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL_M) / vf
                                                                            End If
                                                                            If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                                                                height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY_M) / vm
                                                                            Else
                                                                                If Sensordb(sensorRow, 9) > 0 Then
                                                                                    height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL_M) / vf
                                                                                Else
                                                                                    height_tr = 0
                                                                                End If
                                                                            End If

                                                                        Else
                                                                            If f_value = 16 Then  'cm  H2O
                                                                                If Sensordb(sensorRow, 8) > Sensordb(sensorRow, 17) Then
                                                                                    height = (Sensordb(sensorRow, 8) - TOLEVEL_EMPTY_M) / vm
                                                                                Else
                                                                                    height = (Sensordb(sensorRow, 8) - TOLEVEL_FULL_M) / vf
                                                                                End If
                                                                                If Sensordb(sensorRow, 9) > Sensordb(sensorRow, 17) Then
                                                                                    height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_EMPTY_M) / vm
                                                                                Else
                                                                                    If Sensordb(sensorRow, 9) > 0 Then
                                                                                        height_tr = (Sensordb(sensorRow, 9) - TOLEVEL_FULL_M) / vf
                                                                                    Else
                                                                                        height_tr = 0
                                                                                    End If
                                                                                End If

                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If

                                                        End If

                                                    End If

                                                End If

                                            End If
                                        End If
                                    End If
                                    ' Here height and height_tr count inches. Each is split into
                                    ' whole feet and the remaining inches including the fraction,
                                    ' and zero or negative values show as 0 feet 0 inches.
                                    ' Example: 30.5 gives Int 30, 30 \ 12 = 2 feet and 30.5 - 24 =
                                    ' 6.5 inches, shown as "2 feet 6.50 inches".
                                    If SIUNITS = 0 Then
                                        If height > 0 Then
                                            inch = height - (Int(height) \ 12) * 12
                                            feet = Int(height) \ 12
                                        Else
                                            inch = 0
                                            feet = 0
                                        End If
                                        ' ET_CALIB reports the level from column 8 and FT_CALIB
                                        ' the level from column 9.
                                        ET_CALIB.Text = String.Format("{0:0}", feet) + " feet " + String.Format("{0:0.00}", inch) + " inches "
                                        ' From here on TOLEVEL_EMPTY1 and TOLEVEL_FULL1 are reused
                                        ' as the two levels in feet; 30.5 inches becomes about
                                        ' 2.542. The offset step below compares these two values.
                                        TOLEVEL_EMPTY1 = height / 12
                                        If height_tr > 0 Then
                                            inch = height_tr - (Int(height_tr) \ 12) * 12
                                            feet = Int(height_tr) \ 12
                                        Else
                                            inch = 0
                                            feet = 0
                                        End If
                                        FT_CALIB.Text = String.Format("{0:0}", feet) + " feet " + String.Format("{0:0.00}", inch) + " inches "

                                        TOLEVEL_FULL1 = height_tr / 12
                                    Else
                                        ' In SI mode the inch value becomes centimeters through
                                        ' 2.54001 and then meters. 100 inches gives 254.001 cm,
                                        ' shown as "2.540 m", and TOLEVEL_EMPTY1 takes the value
                                        ' rounded to three places. height itself is left in
                                        ' centimeters.
                                        height = height * 2.54001
                                        inch = height
                                        fv = inch / 100
                                        ET_CALIB.Text = String.Format("{0:0.000}", fv) + " m "
                                        TOLEVEL_EMPTY1 = Math.Round(fv, 3)

                                        ' height_tr takes the same path and becomes TOLEVEL_FULL1
                                        ' in meters.
                                        height_tr = height_tr * 2.54001
                                        inch = height_tr
                                        fv = inch / 100
                                        FT_CALIB.Text = String.Format("{0:0.000}", fv) + " m "
                                        TOLEVEL_FULL1 = Math.Round(fv, 3)
                                    End If
                                Catch ex As Exception
                                    ErrNum = 3
                                    ErrLog(ErrNum, ex.Message)
                                End Try

                                ' These steps bring the tank dimensions from the tank file units
                                ' (T_U) into the display units (SIUNITS). 0.3048 converts feet to
                                ' meters, 16.01846 converts lb/ft³ to kg/m³, 3.28084 converts
                                ' meters to feet, and 0.062427 converts kg/m³ to lb/ft³. If T_U is
                                ' neither 0 nor 1 and differs from SIUNITS, or a box does not hold
                                ' a number, all five values stay 0.
                                If Not (IsNumeric(T_U.Text) And IsNumeric(T_H.Text) And IsNumeric(T_H_2.Text) And IsNumeric(T_D.Text) And IsNumeric(T_W.Text) And IsNumeric(T_DENSITY.Text)) Then
                                ElseIf SIUNITS = 1 And Convert.ToSingle(T_U.Text) = 0 Then
                                    ' h_f, qf, w_min and Ws come from T_H_2, T_D, T_W and
                                    ' T_DENSITY and feed the volume and mass below.
                                    h_l = Convert.ToSingle(T_H.Text) * 0.3048
                                    h_f = Convert.ToSingle(T_H_2.Text) * 0.3048
                                    qf = Convert.ToSingle(T_D.Text) * 0.3048

                                    w_min = Convert.ToSingle(T_W.Text) * 0.3048
                                    Ws = Convert.ToSingle(T_DENSITY.Text) * 16.01846

                                Else
                                    If SIUNITS = 0 And Convert.ToSingle(T_U.Text) = 1 Then  'Convert from metric to USC

                                        h_l = 3.28084 * Convert.ToSingle(T_H.Text)
                                        h_f = 3.28084 * Convert.ToSingle(T_H_2.Text)
                                        qf = 3.28084 * Convert.ToSingle(T_D.Text)
                                        w_min = 3.28084 * Convert.ToSingle(T_W.Text)
                                        Ws = Convert.ToSingle(T_DENSITY.Text) * 0.062427
                                    Else
                                        ' T_U is converted to a Single before the comparison, so a
                                        ' unit box of 1.0 counts the same as 1.
                                        If SIUNITS = Convert.ToSingle(T_U.Text) Then
                                            h_l = Convert.ToSingle(T_H.Text)
                                            h_f = Convert.ToSingle(T_H_2.Text)
                                            qf = Convert.ToSingle(T_D.Text)
                                            w_min = Convert.ToSingle(T_W.Text)
                                            Ws = Convert.ToSingle(T_DENSITY.Text)
                                        End If
                                    End If
                                End If
                                ' slevel starts empty. When neither offset test below passes, it
                                ' stays empty and f_value_str stays 0, which gives a volume of 0.
                                slevel = ""

                                ' US branch: the larger of the two levels in feet is used, with
                                ' ties going to the first reading. The column 22 offset is in
                                ' inches, hence the division by 12. Example: levels 2.542 and 1.9
                                ' ft with offset 6 give f_value_str = 2.042 ft and w_k = 30.5 - 6
                                ' = 24.5 inches, shown as "2Ft 0.50inch".
                                If SIUNITS = 0 Then
                                    If TOLEVEL_EMPTY1 >= TOLEVEL_FULL1 And TOLEVEL_EMPTY1 - Sensordb(sensorRow, 22) / 12 >= 0 Then
                                        f_value_str = TOLEVEL_EMPTY1 - Sensordb(sensorRow, 22) / 12
                                        w_k = height - Sensordb(sensorRow, 22)
                                        If w_k > 0 Then

                                            inch = w_k - (Int(w_k) \ 12) * 12
                                            feet = Int(w_k) \ 12
                                        Else
                                            inch = 0
                                            feet = 0
                                        End If

                                        slevel = String.Format("{0:0}", feet) + "Ft " + String.Format("{0:0.00}", inch) + "inch"
                                    Else
                                        If TOLEVEL_EMPTY1 < TOLEVEL_FULL1 And TOLEVEL_FULL1 - Sensordb(sensorRow, 22) / 12 >= 0 Then
                                            f_value_str = TOLEVEL_FULL1 - Sensordb(sensorRow, 22) / 12
                                            w_k = height_tr - Sensordb(sensorRow, 22)
                                            If w_k > 0 Then

                                                inch = w_k - (Int(w_k) \ 12) * 12
                                                feet = Int(w_k) \ 12
                                            Else
                                                inch = 0
                                                feet = 0
                                            End If

                                            slevel = String.Format("{0:0}", feet) + "Ft " + String.Format("{0:0.00}", inch) + "inch"

                                        End If

                                    End If
                                Else
                                    ' SI branch: the column 23 offset is subtracted straight from
                                    ' the rounded meter level. Example: 2.540 with an offset of
                                    ' 0.25 gives "2.290 meter". If the chosen level is below its
                                    ' offset, slevel stays empty.
                                    If TOLEVEL_EMPTY1 >= TOLEVEL_FULL1 And TOLEVEL_EMPTY1 - Sensordb(sensorRow, 23) >= 0 Then
                                        f_value_str = TOLEVEL_EMPTY1 - Sensordb(sensorRow, 23)
                                        slevel = String.Format("{0:0.000}", (TOLEVEL_EMPTY1 - Sensordb(sensorRow, 23))) + " meter"
                                    Else
                                        If TOLEVEL_EMPTY1 < TOLEVEL_FULL1 And TOLEVEL_FULL1 - Sensordb(sensorRow, 23) >= 0 Then
                                            f_value_str = TOLEVEL_FULL1 - Sensordb(sensorRow, 23)
                                            slevel = String.Format("{0:0.000}", (TOLEVEL_FULL1 - Sensordb(sensorRow, 23))) + " meter"

                                        End If
                                    End If
                                End If
                                ' Volume is computed only when both cone height and length are
                                ' nonzero numbers. Otherwise VMETER and QMASS keep their previous text.
                                If IsNumeric(T_H_2.Text) AndAlso IsNumeric(T_D.Text) AndAlso (Convert.ToSingle(T_H_2.Text) <> 0 And Convert.ToSingle(T_D.Text) <> 0) Then  'cylindrical shapes

                                    ' f_value_str is the liquid height above the offset, in the
                                    ' display unit. Up to h_f the filled part is a pyramid whose
                                    ' base grows with the square of the height: one third of qf
                                    ' times w_min times (h/h_f)^2 times h. Example: qf 4, w_min 3,
                                    ' h_f 2 and h 1 give 0.3333 * 3, about 1.0.
                                    If f_value_str <= h_f Then
                                        volume = 0.3333 * (qf * w_min * (f_value_str / h_f) * (f_value_str / h_f) * f_value_str)
                                    Else

                                        If f_value_str > h_f Then

                                            ' Above h_f a full pyramid of height h_f is topped by
                                            ' a prism of base qf by w_min. With the same sizes, h
                                            ' 5 gives about 8.0 + 36 = 44.0. At h = h_f both
                                            ' formulas give one third of qf * w_min * h_f, so the
                                            ' volume has no jump there.
                                            volume = 0.3333 * (qf * w_min * h_f) + (qf * w_min * (f_value_str - h_f))
                                        End If

                                    End If

                                    ' In US mode the volume is in cubic feet: 7.48052 turns it
                                    ' into US gallons, and the lb/ft³ density gives pounds. In SI
                                    ' mode cubic meters times 1000 give liters, and the kg/m³
                                    ' density gives kg. lvstr and lstr carry the text on to the
                                    ' overview slot.
                                    If SIUNITS = 0 Then
                                        VMETER.Text = String.Format("{0:0.00}", volume * 7.48052) + " US gal"
                                        lvstr = VMETER.Text
                                        QMASS.Text = String.Format("{0:0.00}", volume * Ws) + " pound"
                                        lstr = QMASS.Text
                                    Else
                                        VMETER.Text = String.Format("{0:0.00}", volume * 1000) + " liter"
                                        lvstr = VMETER.Text
                                        QMASS.Text = String.Format("{0:0.00}", volume * Ws) + " kg"
                                        lstr = QMASS.Text
                                    End If
                                End If

                                ' Each ListBox1 entry carries its tank ID as the two characters
                                ' after '='. Entry m belongs to overview slot m + 1 because the
                                ' slots are numbered from 1.
                                For m = 0 To CUSTOM_TANKS.ListBox1.Items.Count - 1
                                    Dim lstr1 As Object = CUSTOM_TANKS.ListBox1.Items(m)
                                    Dim pos As Object = InStr(1, lstr1, "=")
                                    Dim lid As Object = Mid(lstr1, pos + 1, 2)
                                    ' The offset checks repeat the row-selection test and always
                                    ' hold here. The VMETER test looks at the box text, which can
                                    ' still hold an earlier tick's value while lvstr and lstr are
                                    ' empty on this tick. In that case the slot gets "Volume " and
                                    ' "Mass " with nothing after them.
                                    If lid = Sensordb(sensorRow, 0) And VMETER.Text <> "" And Sensordb(sensorRow, 23) <> 0 And Sensordb(sensorRow, 22) <> 0 Then

                                        ' Controls 1, 0 and 3 of the slot receive volume, mass and
                                        ' level. Control 4 holds the ID text read at the start of
                                        ' the tick.
                                        CUSTOM_TANKS.items(m + 1).Controls.Item(1).Text = "Volume " + lvstr
                                        CUSTOM_TANKS.items(m + 1).Controls.Item(0).Text = "Mass " + lstr
                                        CUSTOM_TANKS.items(m + 1).Controls.Item(3).Text = "Level " + slevel

                                    End If
                                Next

                            End If

                        End If

                    End If

                End If

            Next
        End If


    End Sub

    ''' <summary>
    ''' Loads the tank file named by TNAME1 into the nine boxes, one line each: name, ID, material,
    ''' unit flag (0 for US, 1 for SI), first height, second height, length, width and density. The
    ''' file must have at least nine lines, or the indexing throws. Load calls this directly with
    ''' sender 1, and in CUSTOM mode 8 the button is relabelled but does the same.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox1.Visible = True
        Dim tnk As String = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"

        Dim items() As Object = File.ReadAllLines(tnk)


        T_NAME.Text = items(0)
        T_ID.Text = items(1)
        T_MATERIAL.Text = items(2)
        T_U.Text = items(3)
        T_H.Text = items(4)
        T_H_2.Text = items(5)
        T_D.Text = items(6)
        T_W.Text = items(7)
        T_DENSITY.Text = items(8)

    End Sub

    ''' <summary>
    ''' Only hides the data group; Button1_Click shows it again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click

        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the boxes only when CheckTank_name returns 1; otherwise nothing is written and the
    ''' form stays open. Outside CUSTOM mode 8, the TANK_8.txt template supplies the lines and the
    ''' result is written as a new file named after T_NAME, with an index line appended. In mode 8
    ''' the file named by T_NAME is rewritten in place. Both paths then copy the values into shared
    ''' globals and close the form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Save data into txt file   TNAME1.txt

        If CheckTank_name(T_NAME.Text) = 1 Then
            Dim items() As String
            Dim tnk As String
            If CUSTOM <> 8 Then
                tnk = locpath & "\um_PROBE\GatewayPC_NET\TANK_8.txt"

                ' Template lines past the ninth are carried into the new file unchanged. The
                ' template must have at least nine lines.
                items = File.ReadAllLines(tnk)

                items(0) = T_NAME.Text
                items(1) = T_ID.Text
                items(2) = T_MATERIAL.Text
                items(3) = T_U.Text
                items(4) = T_H.Text
                items(5) = T_H_2.Text
                items(6) = T_D.Text
                items(7) = T_W.Text
                items(8) = T_DENSITY.Text

                'save info in separate file

                tnk = locpath & "\um_PROBE\GatewayPC_NET\" & T_NAME.Text & ".txt"
                ' File.WriteAllLines replaces any file of the same name, so saving under an
                ' existing tank name overwrites that tank's file.
                File.WriteAllLines(tnk, items)
                tankid = items(1)
                'save info in index file
                tnk = locpath & "\um_PROBE\GatewayPC_NET\TNK_IDX.txt"
                ' AppendText creates TNK_IDX.txt if needed and adds "name  ID=id", the same "="
                ' then ID form the tick handler parses. Saving the same tank twice adds a second
                ' line.
                SW = File.AppendText(tnk)
                SW.WriteLine(T_NAME.Text & "  ID=" & tankid)
                SW.Close()
                ' SIUNITS, the global display unit the tick reads, is switched to this tank's unit
                ' flag, so after a save the display follows the saved tank. Both unit branches
                ' copy the same fields, and a flag other than 0 or 1 leaves the dimension globals
                ' unchanged.
                SIUNITS = items(3)
                If SIUNITS = 0 Then
                    ' Each text line passes through the Single field feet before going into its
                    ' global, so it is converted to a number first.
                    feet = items(4)
                    wysokosc_8 = feet
                    feet = items(5)
                    wysokosc1_8 = feet
                    feet = items(6)
                    LENGTH_8 = feet
                    feet = items(7)
                    szerokosc_8 = feet
                    QM_8 = items(8)
                Else
                    If SIUNITS = 1 Then
                        feet = items(4)
                        wysokosc_8 = feet
                        feet = items(5)
                        wysokosc1_8 = feet
                        feet = items(6)
                        LENGTH_8 = feet
                        feet = items(7)
                        szerokosc_8 = feet
                        QM_8 = items(8)

                    End If
                End If
                MsgBox("Tank data added to custom data base")
            Else
                If CUSTOM = 8 Then
                    ' Mode 8 edits the file named by the current T_NAME text. If the name in the
                    ' box was changed to one with no file, ReadAllLines throws and nothing is
                    ' saved.
                    tnk = locpath & "\um_PROBE\GatewayPC_NET\" & T_NAME.Text & ".txt"
                    items = File.ReadAllLines(tnk)

                    items(0) = T_NAME.Text
                    items(1) = T_ID.Text
                    items(2) = T_MATERIAL.Text
                    items(3) = T_U.Text
                    items(4) = T_H.Text
                    items(5) = T_H_2.Text
                    items(6) = T_D.Text
                    items(7) = T_W.Text
                    items(8) = T_DENSITY.Text

                    'save info in separate file

                    File.WriteAllLines(tnk, items)
                    tankid = items(1)

                    SIUNITS = items(3)
                    If SIUNITS = 0 Then
                        feet = items(4)
                        wysokosc_8 = feet
                        feet = items(5)
                        wysokosc1_8 = feet
                        feet = items(6)
                        LENGTH_8 = feet
                        feet = items(7)
                        szerokosc_8 = feet
                        QM_8 = items(8)
                    Else
                        If SIUNITS = 1 Then
                            feet = items(4)
                            wysokosc_8 = feet
                            feet = items(5)
                            wysokosc1_8 = feet
                            feet = items(6)
                            LENGTH_8 = feet
                            feet = items(7)
                            szerokosc_8 = feet
                            QM_8 = items(8)

                        End If
                    End If
                End If

            End If
            ' Closing raises FormClosing, which stops the timer and clears TANK8_FL.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Undoes what Load set, so no tick runs after the form is gone and TANK8_FL reads 0.
    ''' </summary>
    Private Sub TANK_8_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
        TANK8_FL = 0

    End Sub

    Private Sub TANK_8_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub

    ''' <summary>
    ''' Hides rather than closes, so the timer keeps ticking and TANK8_FL stays 1.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Hides this form and runs a CUSTOM_TANKS label handler chosen by lselect, but only while
    ''' lselect is below tankcnt. For k = lselect - 1 from 0 to 18 the handler is Label(8 +
    ''' 4k)_Click, so lselect 1 runs Label8_Click and lselect 3 runs Label16_Click. k = 19 runs
    ''' Label80_Click, as k = 18 does. Other lselect values do nothing.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If lselect < tankcnt Then
            Select Case lselect - 1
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
    ''' Same pattern without the tankcnt check. For k = lselect - 1 from 2 to 19 it runs
    ''' Label(4k)_Click, the handler Button5 runs for k - 2, and k = 0 and k = 1 both run
    ''' Label1_Click. Example: lselect 5 gives k = 4 and Label16_Click. Other lselect values leave
    ''' the form visible.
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
    End Sub
End Class
