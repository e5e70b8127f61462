' A Windows form for one tank. It shows the tank's stored dimensions and, on a timer, turns two
' probe readings from the shared Sensordb table into a level, a cylinder volume and a mass, which
' it writes into the CUSTOM_TANKS list. On load it reads the tank text file named by TNAME1 into
' the text boxes through Button1_Click. That file has seven lines: name, id, material, unit flag,
' height, diameter and density. Load also sets the shared TANK1_FL to 1, and closing stops the
' timer and sets it back to 0. Timer1_Tick does work only when MODINI is 1 and T_ID holds an id
' that matches both a CUSTOM_TANKS entry and a Sensordb row whose columns 22 and 23 are nonzero.
' Button2_Click_1 saves the edited fields to a file named after the tank and copies height,
' diameter and density into shared globals, while Button5_Click_1 and Button6_Click hide the form
' and call a CUSTOM_TANKS label handler chosen from lselect.
Imports System.IO.File
Imports System.IO.StreamReader
Imports System.IO.StreamWriter

Public Class TANK_1


    ''' <summary>
    ''' Cylinder volume from the last tick. Timer1_Tick assigns it a string rounded to five
    ''' decimals, which Option Strict Off converts back to Single.
    ''' </summary>
    Public volume As Single
    ''' <summary>
    ''' Scratch value. It holds whole feet when splitting inch readings for display, and it is also
    ''' the Single go-between when Button2_Click_1 copies file lines into the shared globals.
    ''' </summary>
    Public feet As Single
    Public inch As Single
    Public flag As Integer

    ''' <summary>
    ''' Set to 3.14 at the start of every tick. Until the first tick runs it is 0, so Button5_Click
    ''' computes a volume of 0 before then.
    ''' </summary>
    Public PI As Single
    Public SR As IO.StreamReader
    ''' <summary>
    ''' Opened only by Button2_Click_1 to append one line to TNK_IDX.txt, and closed there straight
    ''' after the write.
    ''' </summary>
    Public SW As IO.StreamWriter


    Private Sub tank1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ReadAllLines returns String(), and array covariance lets it sit in an Object() variable.
        ' A missing file throws here and the form fails to load.
        Dim TEXT_LINES() As Object
        TEXT_LINES = System.IO.File.ReadAllLines(locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt")

        ' In custom mode the first file line becomes the window title and the result labels are
        ' shown. The save buttons are hidden and the field group is shown but disabled, so the
        ' values can be viewed but not edited.
        If CUSTOM = 1 Then
            Me.Text = TEXT_LINES(0)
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

        ' Enabling the timer here is harmless because ticks are processed on the message loop, so
        ' Button1_Click below fills T_ID and the unit fields before the first tick reads them.
        Me.Timer1.Enabled = True
        TANK1_FL = 1

        ' Button1_Click ignores its sender, so the literal 1 only stands in for the missing
        ' control reference.
        Call Button1_Click(1, e)


    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim TK As String = ""
        Dim t1 As Single, t2 As Single, t3 As Single, t4 As Single

        Dim EMPTY_SENS As String = ""
        Dim ret3 As Single
        Dim A As Single, B As Single, C As Single, D As Single
        Dim F As Single, G As Single, H As Single, I As Single, J As Single
        Dim K As Single
        Dim q2empty As String = ""
        Dim X As Single, Y As Single
        Dim e1 As Exception
        Dim answer As Object
        Dim idxtank As Object
        Dim i0 As Object, v6 As Object
        Dim v12 As Single
        Dim v13 As Single
        Dim h1 As Single
        Dim v14 As Object, v1a As Object, v15 As Single
        Dim i4 As Object, v16 As Object, q4 As Object


        PI = 3.14

        If MODINI = 1 Then
            ' CUSTOM_TANKS.items is addressed from 1 to 20, and Controls(4) of each item holds the
            ' "name  ID=nn" text.
            For i0 = 1 To 20

                ' Only the two characters after "=" are read as the tank id, matching the "  ID="
                ' lines that Button2_Click_1 appends to TNK_IDX.TXT. Ids are therefore expected to
                ' be at most two characters. Entries without "=" or without a numeric id are skipped.
                v1a = InStr(1, CUSTOM_TANKS.items(i0).Controls(4).Text, "=")

                If v1a <> 0 AndAlso IsNumeric(Mid(CUSTOM_TANKS.items(i0).Controls(4).Text, v1a + 1, 2)) Then

                    v14 = CSng(Mid(CUSTOM_TANKS.items(i0).Controls(4).Text, v1a + 1, 2))

                    ' T_ID (a string) is compared with the Single v14 through implicit conversion.
                    ' Every CUSTOM_TANKS entry carrying the same id repeats the whole calculation
                    ' within one tick.
                    If T_ID.Text <> "" Then

                        If T_ID.Text <> "" AndAlso IsNumeric(T_ID.Text) AndAlso T_ID.Text = v14 Then

                            ' There is no early exit, so if several of rows 0 to 20 match, the
                            ' last one wins. A row counts only when its column 0 equals the id and
                            ' both offset columns 22 and 23 are nonzero.
                            answer = -1
                            For q4 = 0 To 20
                                If Sensordb(q4, 0) = v14 And Sensordb(q4, 23) <> 0 And Sensordb(q4, 22) <> 0 Then
                                    answer = q4
                                End If
                            Next
                            ' With no matching row the cutaway is drawn empty and nothing else on
                            ' the form or in the list changes this tick.
                            If answer = -1 Then
                                Me.CutawayControl1.Level = 0
                            End If
                            If answer <> -1 Then

                                Me.CutawayControl1.Level = Sensordb(answer, 24)


                                Try


                                    ' A and F are slopes stored times 100, while C and H are
                                    ' offsets stored times 10 with sign flags in columns 19 and
                                    ' 20. For example, column 2 = 250 gives A = 2.5, and column 3
                                    ' = 120 with column 19 = 1 gives C = -12.
                                    A = Sensordb(answer, 2) / 100

                                    If Sensordb(answer, 19) = 0 Then

                                        C = Sensordb(answer, 3) / 10
                                    Else
                                        C = (-1) * Sensordb(answer, 3) / 10
                                    End If
                                    F = Sensordb(answer, 4) / 100
                                    If Sensordb(answer, 20) = 0 Then

                                        H = Sensordb(answer, 5) / 10
                                    Else
                                        H = (-1) * Sensordb(answer, 5) / 10
                                    End If

                                    ' Column 1 selects the reading formula. X and Y start at 0 on
                                    ' every tick, so a type code with no Case leaves both readings
                                    ' at 0.
                                    Select Case Sensordb(answer, 1)

                                        ' Type 0 uses three linear segments chosen by thresholds
                                        ' in columns 17 and 18. Its offset D divides by 100, not
                                        ' by 10 like C, and B equals A. For example, column 8 =
                                        ' 500 above column 17 = 300, with B = 2.5 and D = 1.2,
                                        ' gives X = 498.8 / 2.5 = 199.52.
                                        Case 0

                                            B = Sensordb(answer, 2) / 100
                                            D = Sensordb(answer, 3) / 100
                                            G = Sensordb(answer, 4) / 100
                                            I = Sensordb(answer, 5) / 10
                                            J = Sensordb(answer, 6) / 100
                                            K = Sensordb(answer, 7) / 10

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - D) / B
                                            Else
                                                If Sensordb(answer, 8) > Sensordb(answer, 18) And Sensordb(answer, 8) <= Sensordb(answer, 17) Then
                                                    X = (Sensordb(answer, 8) - K) / J
                                                Else
                                                    X = (Sensordb(answer, 8) - I) / G
                                                End If
                                            End If
                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - D) / B
                                            Else
                                                If Sensordb(answer, 9) > Sensordb(answer, 18) And Sensordb(answer, 9) <= Sensordb(answer, 17) Then
                                                    Y = (Sensordb(answer, 9) - K) / J
                                                Else
                                                    Y = (Sensordb(answer, 9) - I) / G
                                                End If
                                            End If
                                        ' Each of the listed type codes uses the same two-segment
                                        ' formula. Above the column 17 threshold it uses slope A
                                        ' and offset C, otherwise F and H. For example, reading
                                        ' 500 > 300 with A = 2.5 and C = -12 gives X = (500 + 12)
                                        ' / 2.5 = 204.8.
                                        Case 64

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - C) / A
                                            Else
                                                X = (Sensordb(answer, 8) - H) / F
                                            End If

                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - C) / A
                                            Else
                                                ' Only the column 9 reading is forced to 0 when it
                                                ' is zero or negative; X has no such clamp in the
                                                ' low segment.
                                                If Sensordb(answer, 9) > 0 Then
                                                    Y = (Sensordb(answer, 9) - H) / F
                                                Else
                                                    Y = 0
                                                End If

                                            End If

                                        Case 69

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - C) / A
                                            Else
                                                X = (Sensordb(answer, 8) - H) / F
                                            End If

                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - C) / A
                                            Else
                                                If Sensordb(answer, 9) > 0 Then
                                                    Y = (Sensordb(answer, 9) - H) / F
                                                Else
                                                    Y = 0
                                                End If

                                            End If
                                        Case 80

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - C) / A
                                            Else
                                                X = (Sensordb(answer, 8) - H) / F
                                            End If

                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - C) / A
                                            Else
                                                If Sensordb(answer, 9) > 0 Then
                                                    Y = (Sensordb(answer, 9) - H) / F
                                                Else
                                                    Y = 0
                                                End If

                                            End If
                                        Case 148

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - C) / A
                                            Else
                                                X = (Sensordb(answer, 8) - H) / F
                                            End If

                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - C) / A
                                            Else
                                                If Sensordb(answer, 9) > 0 Then
                                                    Y = (Sensordb(answer, 9) - H) / F
                                                Else
                                                    Y = 0
                                                End If

                                            End If

                                        Case 51

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - C) / A
                                            Else
                                                X = (Sensordb(answer, 8) - H) / F
                                            End If

                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - C) / A
                                            Else
                                                If Sensordb(answer, 9) > 0 Then
                                                    Y = (Sensordb(answer, 9) - H) / F
                                                Else
                                                    Y = 0
                                                End If

                                            End If
                                        Case 45

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - C) / A
                                            Else
                                                X = (Sensordb(answer, 8) - H) / F
                                            End If

                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - C) / A
                                            Else
                                                If Sensordb(answer, 9) > 0 Then
                                                    Y = (Sensordb(answer, 9) - H) / F
                                                Else
                                                    Y = 0
                                                End If

                                            End If
                                        Case 25

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - C) / A
                                            Else
                                                X = (Sensordb(answer, 8) - H) / F
                                            End If

                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - C) / A
                                            Else
                                                If Sensordb(answer, 9) > 0 Then
                                                    Y = (Sensordb(answer, 9) - H) / F
                                                Else
                                                    Y = 0
                                                End If

                                            End If
                                        Case 15

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - C) / A
                                            Else
                                                X = (Sensordb(answer, 8) - H) / F
                                            End If

                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - C) / A
                                            Else
                                                If Sensordb(answer, 9) > 0 Then
                                                    Y = (Sensordb(answer, 9) - H) / F
                                                Else
                                                    Y = 0
                                                End If

                                            End If
                                        Case 17

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - C) / A
                                            Else
                                                X = (Sensordb(answer, 8) - H) / F
                                            End If

                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - C) / A
                                            Else
                                                If Sensordb(answer, 9) > 0 Then
                                                    Y = (Sensordb(answer, 9) - H) / F
                                                Else
                                                    Y = 0
                                                End If

                                            End If

                                        Case 16

                                            If Sensordb(answer, 8) > Sensordb(answer, 17) Then
                                                X = (Sensordb(answer, 8) - C) / A
                                            Else
                                                X = (Sensordb(answer, 8) - H) / F
                                            End If

                                            If Sensordb(answer, 9) > Sensordb(answer, 17) Then
                                                Y = (Sensordb(answer, 9) - C) / A
                                            Else
                                                If Sensordb(answer, 9) > 0 Then
                                                    Y = (Sensordb(answer, 9) - H) / F
                                                Else
                                                    Y = 0
                                                End If

                                            End If

                                    End Select


                                    ' Readings are treated as inches. Worked example: X = 204.8
                                    ' gives Int 204, 204 \ 12 = 17 feet and 204.8 - 204 = 0.80
                                    ' inch, shown as "17 feet 0.80 inches", with t1 = 17.0667
                                    ' feet.
                                    If SIUNITS = 0 Then

                                        If X > 0 Then
                                            inch = X - (Int(X) \ 12) * 12
                                            feet = Int(X) \ 12
                                        Else
                                            inch = 0 : feet = 0
                                        End If
                                        ET_CALIB.Text = String.Format("{0:0}", feet) & " feet " & String.Format("{0:0.00}", inch) & " inches "
                                        t1 = X / 12

                                        ' Y follows the same split as X, and t3 holds Y in feet
                                        ' for the level and volume comparisons below.
                                        If Y > 0 Then
                                            inch = Y - (Int(Y) \ 12) * 12
                                            feet = Int(Y) \ 12
                                        Else
                                            inch = 0 : feet = 0
                                        End If
                                        FT_CALIB.Text = String.Format("{0:0}", feet) & " feet " & String.Format("{0:0.00}", inch) & " inches "
                                        t3 = Y / 12


                                    Else
                                        ' Metric path: X is overwritten in centimetres (204.8 ×
                                        ' 2.54001 ≈ 520.19), then divided by 100 to give metres
                                        ' (5.202). In this mode t1 and t3 stay 0, and in imperial
                                        ' mode t2 and t4 stay 0.
                                        X = 2.54001 * X
                                        inch = X
                                        ret3 = inch / 100
                                        ET_CALIB.Text = String.Format("{0:0.000}", ret3) & " m "
                                        t2 = Math.Round(ret3, 3)

                                        Y = 2.54001 * Y
                                        inch = Y
                                        ret3 = inch / 100
                                        FT_CALIB.Text = String.Format("{0:0.000}", ret3) & " m "
                                        t4 = Math.Round(ret3, 3)

                                    End If

                                Catch e1
                                    ' A failure is logged with code 3, but the level and volume
                                    ' steps below still run on whatever X, Y and t1 to t4 held at
                                    ' that point.
                                    ErrNum = 3
                                    Call ErrLog(ErrNum, e1.Message)
                                End Try


                                ' Converts the tank file's height, diameter and density from the
                                ' unit flag in T_U to the display units in SIUNITS. Feet times
                                ' 0.3048 gives metres, and lb/ft³ times 16.01846 gives kg/m³ (62.4
                                ' becomes about 999.55). The reverse factors are 3.28084 and
                                ' 0.062427. A T_U value matching no case leaves v12, v13 and v15
                                ' at 0, so volume and mass come out 0. These parses sit outside
                                ' the Try and are skipped unless T_U, T_H, T_D and T_DENSITY hold
                                ' numbers.
                                If Not (IsNumeric(T_U.Text) And IsNumeric(T_H.Text) And IsNumeric(T_D.Text) And IsNumeric(T_DENSITY.Text)) Then
                                ElseIf SIUNITS = 1 And Convert.ToSingle(T_U.Text) = 0 Then

                                    v12 = Convert.ToSingle(T_H.Text) * 0.3048
                                    v13 = Convert.ToSingle(T_D.Text) * 0.3048
                                    v15 = Convert.ToSingle(T_DENSITY.Text) * 16.01846

                                Else
                                    If SIUNITS = 0 And Convert.ToSingle(T_U.Text) = 1 Then

                                        v12 = 3.28084 * Convert.ToSingle(T_H.Text)
                                        v13 = 3.28084 * Convert.ToSingle(T_D.Text)
                                        v15 = Convert.ToSingle(T_DENSITY.Text) * 0.062427

                                    Else
                                        If SIUNITS = Convert.ToSingle(T_U.Text) Then

                                            v12 = Convert.ToSingle(T_H.Text)
                                            v13 = Convert.ToSingle(T_D.Text)
                                            v15 = Convert.ToSingle(T_DENSITY.Text)

                                        End If
                                    End If

                                End If



                                ' The level uses the larger of the two readings minus the row's
                                ' offset: column 22 (in inches, hence /12 against feet) or column
                                ' 23 (in metres). If the larger reading is below the offset, TK
                                ' stays empty.
                                TK = ""
                                If SIUNITS = 0 Then

                                    If t1 >= t3 And t1 - Sensordb(answer, 22) / 12 >= 0 Then
                                        ' h1 is in inches. For example, X = 204.8 and column 22 =
                                        ' 24 give h1 = 180.8, which is shown as "15Ft 0.8inch".
                                        h1 = X - Sensordb(answer, 22)

                                        If h1 > 0 Then
                                            inch = h1 - (Int(h1) \ 12) * 12
                                            feet = Int(h1) \ 12
                                        Else
                                            inch = 0 : feet = 0

                                        End If

                                        TK = String.Format("{0:0}", feet) & "Ft " & String.Format("{0:0.0}", inch) & "inch"
                                    Else
                                        If t1 < t3 And t3 - Sensordb(answer, 22) / 12 >= 0 Then

                                            h1 = Y - Sensordb(answer, 22)

                                            If h1 > 0 Then
                                                inch = h1 - (Int(h1) \ 12) * 12
                                                feet = Int(h1) \ 12
                                            Else
                                                inch = 0 : feet = 0

                                            End If

                                            TK = String.Format("{0:0}", feet) & "Ft " & String.Format("{0:0.0}", inch) & "inch"
                                        End If
                                    End If

                                Else
                                    ' Example: t2 = 5.202 and column 23 = 0.5 give "4.702 meter".
                                    ' When t2 equals t4 the first branch is taken.
                                    If t2 >= t4 And t2 - Sensordb(answer, 23) >= 0 Then
                                        TK = String.Format("{0:0.000}", (t2 - Sensordb(answer, 23))) & " meter"
                                    Else
                                        If t2 < t4 And t4 - Sensordb(answer, 23) >= 0 Then

                                            TK = String.Format("{0:0.000}", (t4 - Sensordb(answer, 23))) & " meter"
                                        End If
                                    End If

                                End If

                                ' Volume is π·d²/4 times the height above the offset, using the
                                ' converted diameter v13. When neither branch applies, VMETER and
                                ' QMASS keep their previous text and q2empty and EMPTY_SENS stay
                                ' empty.
                                If SIUNITS = 0 Then


                                    If t1 >= t3 And t1 - Sensordb(answer, 22) / 12 >= 0 Then

                                        ' Imperial units give cubic feet. For example, v13 = 10 ft
                                        ' and t1 - 2 = 15.0667 ft give 3.14 × 25 × 15.0667 ≈
                                        ' 1182.73 ft³, the value below reaches about 8847 US gal,
                                        ' and density 62.4 gives about 73802 pound.
                                        volume = String.Format("{0:0.00000}", (PI * (v13 ^ 2 / 4) * (t1 - Sensordb(answer, 22) / 12)))

                                        ' 7.48052 is US gallons per cubic foot, and volume times
                                        ' v15 in lb/ft³ gives pounds.
                                        VMETER.Text = String.Format("{0:0.00}", volume * 7.48052) & " US gal"
                                        q2empty = VMETER.Text

                                        QMASS.Text = String.Format("{0:0.00}", volume * v15) & " pound"
                                        EMPTY_SENS = QMASS.Text


                                    Else
                                        If t1 < t3 And t3 - Sensordb(answer, 22) / 12 >= 0 Then

                                            volume = String.Format("{0:0.00000}", (PI * (v13 ^ 2 / 4) * (t3 - Sensordb(answer, 22) / 12)))

                                            VMETER.Text = String.Format("{0:0.00}", volume * 7.48052) & " US gal"

                                            q2empty = VMETER.Text
                                            QMASS.Text = String.Format("{0:0.00}", volume * v15) & " pound"
                                            EMPTY_SENS = QMASS.Text

                                        End If
                                    End If

                                Else
                                    If t2 >= t4 And t2 - Sensordb(answer, 23) >= 0 Then

                                        ' Metric units give cubic metres. For example, v13 = 3 m
                                        ' and height 4.702 m give 3.14 × 2.25 × 4.702 ≈ 33.22 m³,
                                        ' shown as about 33220 liter. Times 1000 turns m³ into
                                        ' litres, and v15 in kg/m³ gives kg.
                                        volume = String.Format("{0:0.00000}", (PI * (v13 ^ 2 / 4) * (t2 - Sensordb(answer, 23))))

                                        VMETER.Text = String.Format("{0:0.00}", volume * 1000) & " liter"
                                        q2empty = VMETER.Text

                                        QMASS.Text = String.Format("{0:0.00}", volume * v15) & " kg"
                                        EMPTY_SENS = QMASS.Text


                                    Else
                                        If t2 < t4 And t4 - Sensordb(answer, 23) >= 0 Then

                                            volume = String.Format("{0:0.00000}", (PI * (v13 ^ 2 / 4) * (t4 - Sensordb(answer, 23))))

                                            VMETER.Text = String.Format("{0:0.00}", volume * 1000) & " liter"
                                            q2empty = VMETER.Text

                                            QMASS.Text = String.Format("{0:0.00}", volume * v15) & " kg"
                                            EMPTY_SENS = QMASS.Text
                                        End If
                                    End If

                                End If


                                ' The ListBox index runs from 0 while items run from 1, so item i4
                                ' + 1 is the entry for list row i4. The two characters after "="
                                ' are compared with the Sensordb id, as in the entry check at the
                                ' top of the tick.
                                For i4 = 0 To CUSTOM_TANKS.ListBox1.Items.Count - 1

                                    idxtank = CUSTOM_TANKS.ListBox1.Items(i4)
                                    v6 = InStr(1, idxtank, "=")
                                    v16 = Mid(idxtank, v6 + 1, 2)
                                    ' VMETER.Text may still hold text from an earlier tick. In
                                    ' that case the labels are rewritten with the empty q2empty,
                                    ' EMPTY_SENS or TK from this tick.
                                    If v16 = Sensordb(answer, 0) And VMETER.Text <> "" And Sensordb(answer, 23) <> 0 And Sensordb(answer, 22) <> 0 Then

                                        CUSTOM_TANKS.items(i4 + 1).Controls(1).Text = "Volume " & q2empty
                                        CUSTOM_TANKS.items(i4 + 1).Controls(0).Text = "Mass " & EMPTY_SENS
                                        CUSTOM_TANKS.items(i4 + 1).Controls(3).Text = "Level " & TK
                                    End If

                                Next


                            End If

                        End If

                    End If

                End If
            Next
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        volume = PI * (srednica_1 * srednica_1 / 4) * wysokosc_1

    End Sub

    Private Sub TANK_1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stopping the timer first ensures no tick updates the list after TANK1_FL tells the rest
        ' of the program the form is gone.
        Timer1.Enabled = False
        TANK1_FL = 0

    End Sub

    ''' <summary>
    ''' The tank file must have at least seven lines, or indexing throws. The lines fill the fields
    ''' in a fixed order: name, id, material, unit flag, height, diameter, density.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox1.Visible = True

        Dim TEXT_LINES() As Object
        TEXT_LINES = System.IO.File.ReadAllLines(locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt")

        T_NAME.Text = TEXT_LINES(0)
        T_ID.Text = TEXT_LINES(1)
        T_MATERIAL.Text = TEXT_LINES(2)
        T_U.Text = TEXT_LINES(3)
        T_H.Text = TEXT_LINES(4)
        T_D.Text = TEXT_LINES(5)
        T_DENSITY.Text = TEXT_LINES(6)


    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        ' Nothing is saved and the form stays open unless CheckTank_name returns 1 for the entered
        ' name.
        If CheckTank_name(T_NAME.Text) = 1 Then

            ' Outside custom mode, TANK_1.txt acts as a template. Its first seven lines are
            ' replaced and any further lines are carried over into the new file named after the
            ' tank.
            If CUSTOM <> 1 Then

                ' The String() from ReadAllLines is kept in an Object() variable, so the CType
                ' back to String() in the write succeeds.
                Dim TEXT_LINES() As Object
                TEXT_LINES = System.IO.File.ReadAllLines(locpath & "\um_PROBE\GatewayPC_NET\TANK_1.txt")

                TEXT_LINES(0) = T_NAME.Text
                TEXT_LINES(1) = T_ID.Text
                TEXT_LINES(2) = T_MATERIAL.Text
                TEXT_LINES(3) = T_U.Text
                TEXT_LINES(4) = T_H.Text
                TEXT_LINES(5) = T_D.Text
                TEXT_LINES(6) = T_DENSITY.Text

                'create new custom tank data-file

                System.IO.File.WriteAllLines(locpath & "\um_PROBE\GatewayPC_NET\" & T_NAME.Text & ".txt", CType(TEXT_LINES, String()))
                ' Before this the new file has already been written, so a failure in the append or
                ' in the conversions below leaves a data file with no TNK_IDX.txt entry.
                tankid = TEXT_LINES(1)
                'write new tank name and id to tnk_idx.txt
                SW = System.IO.File.AppendText(locpath & "\um_PROBE\GatewayPC_NET\TNK_IDX.txt")
                ' The two spaces and "ID=" form the pattern Timer1_Tick and the list loop parse,
                ' which take only two characters after "=".
                SW.WriteLine(T_NAME.Text & "  ID=" & tankid)
                SW.Close()

                ' Sets the program-wide display unit from the file's unit line. A non-numeric
                ' value throws when converted to a number.
                SIUNITS = TEXT_LINES(3)

                ' Both branches copy height, diameter and density the same way through the Single
                ' field feet. Unit values other than 0 or 1 leave wysokosc_1, srednica_1 and QM_1
                ' unchanged.
                If SIUNITS = 0 Then

                    feet = TEXT_LINES(4) : wysokosc_1 = feet
                    feet = TEXT_LINES(5) : srednica_1 = feet
                    QM_1 = TEXT_LINES(6)
                Else

                    If SIUNITS = 1 Then

                        feet = TEXT_LINES(4) : wysokosc_1 = feet
                        feet = TEXT_LINES(5) : srednica_1 = feet
                        QM_1 = TEXT_LINES(6)
                    End If

                End If

                MsgBox("Tank data added to custom data base")
            Else

                ' In custom mode the existing file named by T_NAME is overwritten in place and
                ' TNK_IDX.txt is not touched. The name field is disabled in this mode, so the file
                ' read here is normally the one loaded at start.
                If CUSTOM = 1 Then

                    Dim TEXT_LINES() As Object
                    TEXT_LINES = System.IO.File.ReadAllLines(locpath & "\um_PROBE\GatewayPC_NET\" & T_NAME.Text & ".txt")


                    TEXT_LINES(0) = T_NAME.Text
                    TEXT_LINES(1) = T_ID.Text
                    TEXT_LINES(2) = T_MATERIAL.Text
                    TEXT_LINES(3) = T_U.Text
                    TEXT_LINES(4) = T_H.Text
                    TEXT_LINES(5) = T_D.Text
                    TEXT_LINES(6) = T_DENSITY.Text


                    'overwrite tank data-file

                    System.IO.File.WriteAllLines(locpath & "\um_PROBE\GatewayPC_NET\" & T_NAME.Text & ".txt", CType(TEXT_LINES, String()))
                    tankid = TEXT_LINES(1)
                    SIUNITS = TEXT_LINES(3)
                    If SIUNITS = 0 Then

                        feet = TEXT_LINES(4) : wysokosc_1 = feet
                        feet = TEXT_LINES(5) : srednica_1 = feet
                        QM_1 = TEXT_LINES(6)
                    Else

                        If SIUNITS = 1 Then
                            feet = TEXT_LINES(4) : wysokosc_1 = feet
                            feet = TEXT_LINES(5) : srednica_1 = feet
                            QM_1 = TEXT_LINES(6)
                        End If

                    End If

                End If
            End If
            ' Close raises FormClosing, which stops the timer and clears TANK1_FL. It runs only
            ' when the name check passed and no exception was raised earlier.
            Close()

        End If


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox1.Visible = False


    End Sub

    Private Sub TANK_1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown


    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Hiding does not close the form, so the timer keeps running and TANK1_FL stays 1.
        Me.Visible = False
    End Sub

    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click

        ' Nothing happens when lselect is not below tankcnt, and the form then stays visible.
        If lselect < tankcnt Then


            ' For lselect = n from 1 to 19 this calls Label(4n+4)_Click. For example, n = 1 gives
            ' Label8 and n = 19 gives Label80, and n = 20 also reaches Label80.
            Select Case lselect - 1
                Case 0

                    Me.Visible = False
                    Call CUSTOM_TANKS.Label8_Click(1, e)
                Case 1
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label12_Click(1, e)
                Case 2
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label16_Click(1, e)
                Case 3
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label20_Click(1, e)
                Case 4
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label24_Click(1, e)
                Case 5
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label28_Click(1, e)
                Case 6
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label32_Click(1, e)
                Case 7
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label36_Click(1, e)
                Case 8
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label40_Click(1, e)
                Case 9
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label44_Click(1, e)
                Case 10
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label48_Click(1, e)
                Case 11
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label52_Click(1, e)
                Case 12
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label56_Click(1, e)
                Case 13
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label60_Click(1, e)
                Case 14
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label64_Click(1, e)
                Case 15
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label68_Click(1, e)
                Case 16
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label72_Click(1, e)
                Case 17
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label76_Click(1, e)
                Case 18
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label80_Click(1, e)
                Case 19
                    Me.Visible = False
                    Call CUSTOM_TANKS.Label80_Click(1, e)

            End Select

        End If

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click


        ' There is no tankcnt check here. lselect 1 and 2 both call Label1_Click, and lselect = n
        ' from 3 to 20 calls Label(4n-4)_Click, for example n = 3 gives Label8 and n = 20 gives
        ' Label76. Values outside 1 to 20 do nothing.
        Select Case lselect - 1
            Case 0

                Me.Visible = False
                Call CUSTOM_TANKS.Label1_Click(1, e)
            Case 1

                Me.Visible = False
                Call CUSTOM_TANKS.Label1_Click(1, e)

            Case 2

                Me.Visible = False
                Call CUSTOM_TANKS.Label8_Click(1, e)
            Case 3
                Me.Visible = False
                Call CUSTOM_TANKS.Label12_Click(1, e)
            Case 4
                Me.Visible = False
                Call CUSTOM_TANKS.Label16_Click(1, e)
            Case 5
                Me.Visible = False
                Call CUSTOM_TANKS.Label20_Click(1, e)
            Case 6
                Me.Visible = False
                Call CUSTOM_TANKS.Label24_Click(1, e)
            Case 7
                Me.Visible = False
                Call CUSTOM_TANKS.Label28_Click(1, e)
            Case 8
                Me.Visible = False
                Call CUSTOM_TANKS.Label32_Click(1, e)
            Case 9
                Me.Visible = False
                Call CUSTOM_TANKS.Label36_Click(1, e)
            Case 10
                Me.Visible = False
                Call CUSTOM_TANKS.Label40_Click(1, e)
            Case 11
                Me.Visible = False
                Call CUSTOM_TANKS.Label44_Click(1, e)
            Case 12
                Me.Visible = False
                Call CUSTOM_TANKS.Label48_Click(1, e)
            Case 13
                Me.Visible = False
                Call CUSTOM_TANKS.Label52_Click(1, e)
            Case 14
                Me.Visible = False
                Call CUSTOM_TANKS.Label56_Click(1, e)
            Case 15
                Me.Visible = False
                Call CUSTOM_TANKS.Label60_Click(1, e)
            Case 16
                Me.Visible = False
                Call CUSTOM_TANKS.Label64_Click(1, e)
            Case 17
                Me.Visible = False
                Call CUSTOM_TANKS.Label68_Click(1, e)
            Case 18
                Me.Visible = False
                Call CUSTOM_TANKS.Label72_Click(1, e)
            Case 19
                Me.Visible = False
                Call CUSTOM_TANKS.Label76_Click(1, e)
        End Select


    End Sub
End Class
