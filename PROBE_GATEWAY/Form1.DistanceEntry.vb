Option Strict Off
Option Explicit On
Imports SymbolFactoryDotNet.Component
Imports LarcomAndYoung.Windows.Forms.ReSize
Imports SymbolFactoryNetEngine
Imports Microsoft.Win32
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Code"

    ''' <summary>
    ''' Checks the entered reference distance against the radar range. It then converts it to a
    ''' sensor count for the current tank distance (TankDist 1-3), frequency (SenFrq) and firmware
    ''' level (SoftRev), and leaves the count as a low/high byte pair in PICbuf(1) and PICbuf(2).
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' f1 and f2 are Single, so the total in inches and every curve result built from it can
        ' carry a fraction. The fraction stays until Hex rounds the count for the byte pair. f2 is
        ' the only input the range checks and curves read.
        Dim f1, f2 As Single
        ' LOWfeet and LOWinch get a pair of numbers chosen by TankDist below. A TankDist outside
        ' 1-3 leaves both at their default of 0.
        Dim LOWfeet, LOWinch As Byte
        Dim HIGHfeet, HIGHinch As Integer
        ' temp2 takes the low byte and temp1 the high byte of the count. Both are Byte, so each
        ' half must fall in 0-255. The low half always does, because it is built from at most two
        ' hex digits.
        Dim temp1, temp2 As Byte

        ' SIUNITS 0 means feet and inches and 1 means metres and centimetres. Any other value
        ' skips all conversion and only hides Frame4.
        If SIUNITS = 0 Then

            ' In a single-line If, every statement after Then belongs to the condition, including
            ' the one after the colon. Each TankDist therefore sets both numbers of its own pair
            ' and no other: 1 gives 102/103, 2 gives 104/105, 3 gives 106/107.
            If TankDist = 1 Then LOWfeet = 102 : LOWinch = 103
            If TankDist = 2 Then LOWfeet = 104 : LOWinch = 105
            If TankDist = 3 Then LOWfeet = 106 : LOWinch = 107

            ' An empty or non-numeric field is rejected here. Returning early leaves Frame4 open and nothing
            ' saved, so the operator can retype.
            If IsNumeric(Text1.Text) Then
                ' Option Strict is Off, so the text is converted implicitly to the type of feet on
                ' this assignment. The IsNumeric test just above is what keeps letters and blanks
                ' out.
                feet = Text1.Text
            Else
                MsgBox("enter distance in feet")
                Exit Sub
            End If

            ' An empty inch field is rejected the same way, even when the inches are zero. The
            ' operator has to type 0.
            If IsNumeric(Text2.Text) Then
                ' A negative entry such as -3 passes IsNumeric and is taken as is. Nothing below
                ' checks a lower bound, so 5 ft -3 in totals 60 - 3 = 57 in.
                INCH = Text2.Text
            Else
                MsgBox("enter distance in inches")
                Exit Sub
            End If

            ' The feet value is saved together with the inches once the range check below passes.

            ' Both fields are combined into one total in inches, e.g. 5 ft 6 in -> 60 + 6 = 66.
            ' The inch field is not limited to 0-11, so 5 ft 18 in gives 78.
            f1 = feet * 12
            ' f2 is the value every range check and curve below tests. For example, 10 ft 6 in
            ' gives 120 + 6 = 126 in, below the 126.75 break, and 10 ft 7 in gives 127 in, above
            ' it.
            f2 = f1 + INCH

            ' Range limits are in inches and apply only when Radar = 1. For any other Radar value,
            ' or a radarRflag outside 1-6, no high limit is checked.
            If Radar = 1 Then
                ' radarRflag picks one of six upper limits. Each test is a strict greater-than, so
                ' an entry exactly at the limit is accepted. For case 1, 50 ft 0 in = 600 in
                ' passes and 50 ft 1 in = 601 in is rejected.
                Select Case radarRflag
                    Case 1
                        ' 600 in = 50 ft. The other limits are 1200 = 100 ft, 1680 = 140 ft, 2880
                        ' = 240 ft, 396 = 33 ft and 204 = 17 ft.
                        If f2 > 600 Then
                            ' Rejecting here exits before any SAVE slot, count, PICbuf byte or
                            ' flag is written, so all of them keep what the last accepted entry
                            ' left.
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If
                    ' Only the combined total is compared. 100 ft 0 in = 1200 in passes, but 99 ft
                    ' 13 in = 1201 in is rejected even though it is written with fewer feet.
                    Case 2
                        If f2 > 1200 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If
                    ' 140 ft 0 in = 1680 in is the largest total this setting accepts. 139 ft 13
                    ' in = 1681 in is rejected.
                    Case 3
                        If f2 > 1680 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If

                    ' 240 ft 0 in = 2880 in is the largest total accepted here, the widest of the
                    ' six limits.
                    Case 4
                        If f2 > 2880 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If

                    ' 33 ft 0 in = 396 in passes. 32 ft 13 in = 397 in is rejected.
                    Case 5
                        If f2 > 396 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If

                    ' 17 ft 0 in = 204 in is the smallest of the six limits. 17 ft 1 in = 205 in
                    ' is rejected.
                    Case 6
                        If f2 > 204 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If
                End Select

            End If
            ' The feet and inches are saved only after the range check passes.
            If TankDist = 1 Then
                ' feet and INCH are saved as entered, not as the combined total, so 5 ft 18 in is
                ' saved as 5 and 18 rather than 6 and 6. Each tank distance has its own E, F or T
                ' slot, so saving one leaves the other two untouched. A TankDist outside 1-3 saves
                ' nothing.
                SAVEfeetE = feet
                SAVEinchE = INCH
            ElseIf TankDist = 2 Then
                SAVEfeetF = feet
                SAVEinchF = INCH
            ElseIf TankDist = 3 Then
                SAVEfeetT = feet
                SAVEinchT = INCH
            End If
            ' TankDist 1 keeps its result in ETdist, ETdistSave and ETdistF. TankDist 2 and 3 both
            ' store into FTdist and FTdistSave and differ only in the flag they set. For TankDist
            ' 2 or 3, ETdist is still overwritten as a work variable, but ETdistSave is not.
            If TankDist = 1 Then
                ' SenFrq picks the coefficient set. For a value outside 0, 64, 69, 80, 148, 51, 45
                ' and 25, no case runs: PICbuf and the ETdist flags and values stay as they were,
                ' yet Label11 is still shown.
                Select Case SenFrq
                    ' Case 0 is the only frequency whose curve depends on SoftRev. Every other
                    ' case applies the same pieces whatever SoftRev holds.
                    Case 0
                        ' With SoftRev above 10, frequency 0 uses three pieces, adding a segment
                        ' for 30 in (2 ft 6 in) and below. With SoftRev 10 or less, it uses two.
                        ' The two If blocks test opposite conditions, so exactly one of them runs.
                        If SoftRev > 10 Then
                            ' Each frequency uses a two-piece linear curve of the form count =
                            ' inches * slope + offset. The break is at 126.75 in (10 ft 6.75 in,
                            ' about 321.9 cm). Exactly 126.75 belongs to the lower piece.
                            If f2 > 126.75 Then
                                ' Upper piece, e.g. 10 ft 7 in = 127 in gives a count of 127 * ra
                                ' + rb.
                                ETdist = (f2 * ra) + rb
                            ElseIf (f2 <= 126.75) And (f2 > 30) Then
                                ' The middle piece covers totals above 30 in up to and including
                                ' 126.75 in, e.g. 5 ft 6 in = 66 in gives 66 * r1a + r1b. Only
                                ' SoftRev above 10 ever reaches r1a and r1b.
                                ETdist = (f2 * r1a) + r1b
                            Else
                                ' Totals of 30 in and below use r0a and r0b. That includes 2 ft 6
                                ' in exactly, 0 in, and any negative total.
                                ETdist = (f2 * r0a) + r0b
                            End If
                            ' In this tank distance the floor runs after whichever piece was
                            ' chosen, so it covers all three pieces.
                            If ETdist < 0 Then ETdist = 0
                            ' ETdistSave keeps the unrounded count. Only the byte pair sent in
                            ' PICbuf is rounded by Hex.
                            ETdistSave = ETdist
                            ' Hex rounds ETdist to a whole count if it is not already one. The
                            ' last two hex digits give the low byte, e.g. 1000 -> "3E8" -> &HE8 =
                            ' 232.
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                            ' The leading hex digits give the high byte, e.g. "3E8" -> &H3 = 3,
                            ' and 3 * 256 + 232 = 1000. temp1 is a Byte, so the count must not
                            ' exceed &HFFFF = 65535 or this assignment overflows.
                            If Len(Hex(ETdist)) - 2 > 0 Then
                                ' Left keeps every hex digit except the last two. For 300, Hex
                                ' gives "12C", so the high byte is "1" = 1 and the low byte is
                                ' "2C" = 44, and 1 * 256 + 44 = 300.
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                ' A count of 0-255 has one or two hex digits, e.g. 200 -> "C8".
                                ' Len minus 2 is then 0, so the high byte is 0 and the low byte
                                ' alone carries &HC8 = 200. A one-digit count such as 5 -> "5"
                                ' also lands here, and Right returns the whole string.
                                temp1 = 0
                            End If
                            ' The low byte goes in PICbuf(1) and the high byte in PICbuf(2). Every
                            ' branch overwrites both slots, so the buffer only ever holds the last
                            ' distance entered, whichever tank distance it was for.
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ' ETdistF = 1 marks that a TankDist 1 count has been computed. In this
                            ' method only TankDist 1 branches set ETdistF, and they set it after
                            ' PICbuf is filled.
                            ETdistF = 1
                        End If
                        ' This block sees f2 unchanged by the block above, since that block only
                        ' writes ETdist and the buffer.
                        If SoftRev <= 10 Then
                            ' With SoftRev 10 or less there is no middle piece. A 66 in total uses
                            ' r0a and r0b here, while with SoftRev above 10 the same total would
                            ' use r1a and r1b.
                            If f2 > 126.75 Then
                                ETdist = (f2 * ra) + rb
                            Else
                                ' This lower piece spans every total at or below 126.75 in,
                                ' including the range at 30 in and under that has its own piece
                                ' when SoftRev is above 10.
                                ETdist = (f2 * r0a) + r0b
                            End If
                            If ETdist < 0 Then ETdist = 0
                            ' This block writes the same ETdistSave, PICbuf slots and ETdistF as
                            ' the SoftRev-above-10 block, so later readers cannot tell from them
                            ' which curve was used.
                            ETdistSave = ETdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                temp1 = 0
                            End If
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ETdistF = 1
                        End If
                    ' Frequency 64 uses f64a and f64b above 126.75 in and f64c and f64d at or
                    ' below it.
                    Case 64
                        If f2 > 126.75 Then
                            ' e.g. 15 ft 0 in = 180 in gives 180 * f64a + f64b.
                            ETdist = f2 * f64a + f64b
                        Else
                            ETdist = f2 * f64c + f64d
                        End If
                        ' As in the other TankDist 1 cases, the floor covers both pieces because
                        ' it runs after the If.
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        ETdistF = 1
                    ' Frequency 69 reads f69a to f69d. It writes PICbuf inside each branch of the
                    ' split instead of through temp1 = 0, but both bytes come out the same as in
                    ' the other cases.
                    Case 69
                        If f2 > 126.75 Then
                            ETdist = f2 * f69a + f69b
                        Else
                            ETdist = f2 * f69c + f69d
                        End If
                        ' A negative count would make Hex return an F-padded two's-complement
                        ' string. Its leading part is far above 255 and would overflow the Byte,
                        ' so the count is floored at 0 before splitting.
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        ' Left only gets a positive length when the count has three or more hex
                        ' digits (256 and up). Below that the high byte is sent as 0, and Left is
                        ' never asked for a negative length, which it rejects.
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ETdistF = 1
                        Else
                            ' For counts of 0-255 the high byte is written directly as 0. temp1 is
                            ' left holding whatever it had, and this path never reads it again.
                            PICbuf(1) = temp2
                            PICbuf(2) = 0
                            ETdistF = 1
                        End If

                    ' Frequency 80 reads f80a and f80b above the break and f80c and f80d at or
                    ' below it.
                    Case 80
                        If f2 > 126.75 Then
                            ETdist = f2 * f80a + f80b
                        Else
                            ETdist = f2 * f80c + f80d
                        End If

                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        ' After this, PICbuf holds the frequency 80 count for TankDist 1 until the
                        ' next accepted entry overwrites both slots.
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        ETdistF = 1

                    ' Case 148 reads the f140a to f140d set.
                    Case 148
                        If f2 > 126.75 Then
                            ETdist = f2 * f140a + f140b
                        Else
                            ETdist = f2 * f140c + f140d
                        End If

                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            ' As in case 69, the split writes PICbuf in both branches. For counts
                            ' of 256 and up it sends temp1, and below that it sends 0.
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ETdistF = 1
                        Else
                            PICbuf(1) = temp2
                            PICbuf(2) = 0
                            ETdistF = 1
                        End If

                    ' Case 51 reads the f52a to f52d set.
                    Case 51
                        If f2 > 126.75 Then
                            ETdist = f2 * f52a + f52b
                        Else
                            ETdist = f2 * f52c + f52d
                        End If

                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        ETdistF = 1

                    ' Case 45 reads f45a to f45d and uses the same in-branch PICbuf writes as
                    ' cases 69 and 148.
                    Case 45
                        If f2 > 126.75 Then
                            ETdist = f2 * f45a + f45b
                        Else
                            ETdist = f2 * f45c + f45d
                        End If
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ETdistF = 1
                        Else
                            PICbuf(1) = temp2
                            PICbuf(2) = 0
                            ETdistF = 1
                        End If

                    ' Case 25 reads f25a to f25d. It is the last frequency listed, so any SenFrq
                    ' not among the eight values leaves everything unchanged.
                    Case 25
                        If f2 > 126.75 Then
                            ETdist = f2 * f25a + f25b
                        Else
                            ETdist = f2 * f25c + f25d
                        End If
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        ETdistF = 1

                End Select

                ' Label11 is shown only when TankDist is 1, 2 or 3, after a case has had the
                ' chance to fill PICbuf.
                Label11.Visible = True
            ElseIf TankDist = 2 Then


                ' TankDist 2 selects among the same eight coefficient sets, and its results go to
                ' FTdist, FTdistSave and FTdistF. ETdist is reused only as a work value, so
                ' ETdistSave and ETdistF keep what TankDist 1 last left.
                Select Case SenFrq

                    Case 0
                        If SoftRev > 10 Then
                            If f2 > 126.75 Then
                                ' For TankDist 2 the floor sits inside the lowest piece only. A
                                ' result from the ra or r1a piece reaches Hex without passing
                                ' through it.
                                ETdist = (f2 * ra) + rb
                            ElseIf (f2 <= 126.75) And (f2 > 30) Then
                                ETdist = (f2 * r1a) + r1b
                            Else
                                ETdist = (f2 * r0a) + r0b
                                If ETdist < 0 Then ETdist = 0
                            End If

                            ' FTdist is shared with TankDist 3, so entering the other of those two
                            ' replaces this value. Only the flag, FTdistF here or FTdistT there,
                            ' records which one was set.
                            FTdist = ETdist
                            ' FTdistSave copies FTdist, so it holds the same unrounded count. Only
                            ' the PICbuf pair is rounded.
                            FTdistSave = FTdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                            ' Zero is the only value the clamp above can produce at or below 0. It
                            ' takes the else branch, so both bytes go out as 0.
                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                temp1 = 0
                            End If
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ' Only FTdistF is set here. After entering TankDist 2 and then
                            ' TankDist 3, both FTdistF and FTdistT are 1, while FTdist holds only
                            ' the TankDist 3 count.
                            FTdistF = 1
                        End If
                        If SoftRev <= 10 Then
                            ' With SoftRev 10 or less, TankDist 2 uses the same two pieces as
                            ' TankDist 1. The difference is where the floor is applied.
                            If f2 > 126.75 Then
                                ETdist = (f2 * ra) + rb
                            Else
                                ETdist = (f2 * r0a) + r0b
                                If ETdist < 0 Then ETdist = 0
                            End If

                            FTdist = ETdist
                            FTdistSave = FTdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                temp1 = 0
                            End If
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            FTdistF = 1
                        End If

                    ' Frequency 64 for TankDist 2 floors only the f64c/f64d piece at or below
                    ' 126.75 in.
                    Case 64
                        If f2 > 126.75 Then
                            ETdist = f2 * f64a + f64b
                        Else
                            ETdist = f2 * f64c + f64d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        ' FTdist copies ETdist after any floor, so ETdist, FTdist and FTdistSave
                        ' all hold the same unrounded value.
                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistF = 1

                    ' Frequency 69 for TankDist 2 splits through temp1 = 0, unlike the in-branch
                    ' writes used by TankDist 1 for this frequency. The bytes come out the same
                    ' either way.
                    Case 69
                        If f2 > 126.75 Then
                            ETdist = f2 * f69a + f69b
                        Else
                            ETdist = f2 * f69c + f69d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistF = 1

                    ' Frequency 80 for TankDist 2 again floors only the f80c/f80d piece.
                    Case 80
                        If f2 > 126.75 Then
                            ETdist = f2 * f80a + f80b
                        Else
                            ETdist = f2 * f80c + f80d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistF = 1

                    ' Case 148 reads f140a to f140d for TankDist 2 with two pieces. The
                    ' three-piece form appears only under TankDist 3.
                    Case 148
                        If f2 > 126.75 Then
                            ETdist = f2 * f140a + f140b
                        Else
                            ETdist = f2 * f140c + f140d
                        End If

                        ' Here the floor at 0 applies to both curve pieces, unlike the other
                        ' frequencies for this tank distance, which floor only the lower piece.
                        If ETdist < 0 Then ETdist = 0

                        FTdist = ETdist
                        FTdistSave = FTdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistF = 1

                    ' Case 51 for TankDist 2 reads f52a to f52d and floors the lower piece only.
                    Case 51
                        If f2 > 126.75 Then
                            ETdist = f2 * f52a + f52b
                        Else
                            ETdist = f2 * f52c + f52d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1

                        FTdistF = 1

                    ' Case 45 for TankDist 2 writes PICbuf inside each branch of the split. A
                    ' count below 256 sends 0 as the high byte directly.
                    Case 45
                        If f2 > 126.75 Then
                            ETdist = f2 * f45a + f45b
                        Else
                            ETdist = f2 * f45c + f45d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            FTdistF = 1
                        Else
                            PICbuf(1) = temp2
                            PICbuf(2) = 0
                            FTdistF = 1
                        End If

                    ' Case 25 for TankDist 2 reads f25a to f25d. Any SenFrq outside the eight
                    ' listed values leaves FTdist, FTdistSave, FTdistF and PICbuf as they were.
                    Case 25
                        If f2 > 126.75 Then
                            ETdist = f2 * f25a + f25b
                        Else
                            ETdist = f2 * f25c + f25d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistF = 1

                End Select

                ' Label11 is shown here even when no SenFrq case matched. In that situation FTdist
                ' and PICbuf still hold the result of an earlier entry.
                Label11.Visible = True
            ElseIf TankDist = 3 Then


                ' TankDist 3 uses the same coefficient sets and writes the same FTdist and
                ' FTdistSave as TankDist 2. Its results are told apart only by FTdistT.
                Select Case SenFrq

                    Case 0
                        If SoftRev > 10 Then
                            If f2 > 126.75 Then
                                ' As for TankDist 2, only the lowest r0 piece below is floored.
                                ' The ra and r1a results go to Hex as computed.
                                ETdist = (f2 * ra) + rb
                            ElseIf (f2 <= 126.75) And (f2 > 30) Then
                                ETdist = (f2 * r1a) + r1b
                            Else
                                ETdist = (f2 * r0a) + r0b
                                If ETdist < 0 Then ETdist = 0
                            End If

                            ' Storing here replaces any TankDist 2 count left in FTdist and
                            ' FTdistSave, e.g. an earlier 2 ft entry is lost once a 3 ft entry is
                            ' accepted for TankDist 3.
                            FTdist = ETdist
                            FTdistSave = FTdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                temp1 = 0
                            End If
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ' This branch marks its result with FTdistT, not FTdistF, even though
                            ' the value lands in the same FTdist/FTdistSave as TankDist 2.
                            FTdistT = 1
                        End If
                        ' With SoftRev 10 or less, TankDist 3 frequency 0 uses the same two pieces
                        ' as the other tank distances.
                        If SoftRev <= 10 Then
                            If f2 > 126.75 Then
                                ETdist = (f2 * ra) + rb
                            Else
                                ETdist = (f2 * r0a) + r0b
                                If ETdist < 0 Then ETdist = 0
                            End If

                            FTdist = ETdist
                            FTdistSave = FTdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                temp1 = 0
                            End If
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            FTdistT = 1
                        End If

                    ' Frequency 64 for TankDist 3 floors only its f64c/f64d piece.
                    Case 64
                        If f2 > 126.75 Then
                            ETdist = f2 * f64a + f64b
                        Else
                            ETdist = f2 * f64c + f64d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        ' FTdistT = 1 leaves FTdistF as it was. The two flags are independent even
                        ' though they share one stored count.
                        FTdistT = 1

                    ' Frequency 69 for TankDist 3 reads f69a to f69d with the floor in the lower
                    ' piece only.
                    Case 69
                        If f2 > 126.75 Then
                            ETdist = f2 * f69a + f69b
                        Else
                            ETdist = f2 * f69c + f69d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistT = 1

                    ' Frequency 80 for TankDist 3 follows the same pattern with f80a to f80d.
                    Case 80
                        If f2 > 126.75 Then
                            ETdist = f2 * f80a + f80b
                        Else
                            ETdist = f2 * f80c + f80d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistT = 1

                    ' Case 148 for TankDist 3 applies no floor in any of its three pieces, whereas
                    ' the other frequencies here floor their lower piece.
                    Case 148
                        If f2 > 126.75 Then
                            ' Only this tank distance at frequency 148 has a third piece. At 17.5
                            ' in (about 44.45 cm) and below, the count is f2 * a_com with no
                            ' offset, so 0 in gives a count of 0.
                            ETdist = f2 * f140a + f140b
                        ElseIf (f2 > 17.5) And (f2 <= 126.75) Then
                            ' The middle piece covers totals above 17.5 in up to 126.75 in, e.g. 5
                            ' ft = 60 in gives 60 * f140c + f140d. Exactly 17.5 in falls to the
                            ' a_com piece.
                            ETdist = f2 * f140c + f140d
                        Else
                            ' The result of this piece goes straight into the split below, so it
                            ' follows the same 0-65535 range rule for the byte pair.
                            ETdist = f2 * a_com
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistT = 1

                    ' Case 51 for TankDist 3 reads f52a to f52d.
                    Case 51
                        If f2 > 126.75 Then
                            ETdist = f2 * f52a + f52b
                        Else
                            ETdist = f2 * f52c + f52d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1

                        FTdistT = 1

                    ' Case 45 for TankDist 3 splits through temp1 = 0, unlike the in-branch writes
                    ' used for this frequency under TankDist 1 and 2.
                    Case 45
                        If f2 > 126.75 Then
                            ETdist = f2 * f45a + f45b
                        Else
                            ETdist = f2 * f45c + f45d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1

                        FTdistT = 1

                    ' Case 25 for TankDist 3 reads f25a to f25d and floors only the lower piece.
                    Case 25
                        If f2 > 126.75 Then
                            ETdist = f2 * f25a + f25b
                        Else
                            ETdist = f2 * f25c + f25d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1

                        FTdistT = 1

                End Select

                ' As for the other tank distances, Label11 appears whether or not SenFrq matched a
                ' case.
                Label11.Visible = True
            End If

        ElseIf SIUNITS = 1 Then ' if units are centimeters
            ' Metric entries get the same TankDist pairs as the feet path: 102/103, 104/105 and
            ' 106/107.
            If TankDist = 1 Then LOWfeet = 102 : LOWinch = 103
            If TankDist = 2 Then LOWfeet = 104 : LOWinch = 105
            If TankDist = 3 Then LOWfeet = 106 : LOWinch = 107

            ' Text1 here holds metres, converted implicitly to the type of feet because Option
            ' Strict is Off.
            If IsNumeric(Text1.Text) Then
                ' The feet and INCH variables and the SAVEfeet/SAVEinch slots are reused for
                ' metres and centimetres. What is saved is in whatever units were entered, not
                ' converted.
                feet = Text1.Text
            Else
                MsgBox("enter distance in meters")
                Exit Sub
            End If

            If IsNumeric(Text2.Text) Then
                ' The centimetre field is not limited to 0-99, so 1 m 150 cm is accepted and
                ' totals 100 + 150 = 250 cm.
                INCH = Text2.Text
            Else
                MsgBox("enter distance in centimeters")
                Exit Sub
            End If

            ' In metric mode, feet holds metres and INCH holds centimetres. The total is built in
            ' centimetres and then turned into inches so that the same limits and curves apply,
            ' e.g. 1 m 50 cm -> 150 / 2.54001 ≈ 59.05 in.
            f1 = feet * 100
            ' INCH here holds centimetres, so 1 m 50 cm gives 100 + 50 = 150 before conversion.
            f2 = f1 + INCH
            ' The divisor is 2.54001, so the result comes out a hair below an exact 2.54
            ' conversion, e.g. 321.946 cm gives 126.75 in.
            f2 = f2 / 2.54001

            ' The metric entry is compared after conversion to inches. The 600 in limit, for
            ' example, is exceeded above about 1524 cm.
            If Radar = 1 Then
                Select Case radarRflag
                    ' With the metric conversion, 15 m 24 cm = 1524 cm gives about 599.998 in and
                    ' passes. 15 m 25 cm gives about 600.39 in and is rejected.
                    Case 1
                        If f2 > 600 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If
                    ' 30 m 48 cm gives about 1199.995 in and passes. 30 m 49 cm gives about
                    ' 1200.39 in and is rejected.
                    Case 2
                        If f2 > 1200 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If
                    ' The 1680 in limit sits near 4267.22 cm, so 42 m 67 cm passes and 42 m 68 cm
                    ' is rejected.
                    Case 3
                        If f2 > 1680 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If

                    ' The 2880 in limit sits near 7315.23 cm, so 73 m 15 cm passes and 73 m 16 cm
                    ' is rejected.
                    Case 4
                        If f2 > 2880 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If

                    ' The 396 in limit sits near 1005.84 cm, so 10 m 5 cm passes and 10 m 6 cm is
                    ' rejected.
                    Case 5
                        If f2 > 396 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If

                    ' The 204 in limit sits near 518.16 cm, so 5 m 18 cm passes and 5 m 19 cm is
                    ' rejected.
                    Case 6
                        If f2 > 204 Then
                            MsgBox("distance above high limit, enter new distance")
                            Exit Sub
                        End If
                End Select

            End If
            ' A metric entry of 1 m 50 cm leaves 1 and 50 in the slots, the same numbers 1 ft 50
            ' in would leave in feet mode. Only SIUNITS tells them apart.
            If TankDist = 1 Then
                SAVEfeetE = feet
                SAVEinchE = INCH
            ElseIf TankDist = 2 Then
                SAVEfeetF = feet
                SAVEinchF = INCH
            ElseIf TankDist = 3 Then
                SAVEfeetT = feet
                SAVEinchT = INCH
            End If
            ' The metric path uses the same coefficient sets and break points as the feet path,
            ' because f2 is already in inches here.
            If TankDist = 1 Then
                ' TankDist 1 in metric mode uses the same curves and the same all-piece floor as
                ' the feet path. Only the conversion of the entry differs.
                Select Case SenFrq
                    Case 0
                        If SoftRev > 10 Then
                            ' The 126.75 in break sits near 321.95 cm. 3 m 22 cm gives about
                            ' 126.77 in and takes the upper piece, while 3 m 21 cm gives about
                            ' 126.38 in and takes the lower one.
                            If f2 > 126.75 Then
                                ETdist = (f2 * ra) + rb
                            ElseIf (f2 <= 126.75) And (f2 > 30) Then
                                ' The 30 in boundary sits near 76.2 cm. 77 cm gives about 30.31 in
                                ' and takes this middle piece, while 76 cm gives about 29.92 in
                                ' and takes r0a and r0b.
                                ETdist = (f2 * r1a) + r1b
                            Else
                                ETdist = (f2 * r0a) + r0b
                            End If
                            If ETdist < 0 Then ETdist = 0
                            ETdistSave = ETdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                            ' As in the feet path, the high byte is taken only when the count has
                            ' three or more hex digits. Otherwise it is sent as 0.
                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                                PICbuf(1) = temp2
                                PICbuf(2) = temp1
                                ETdistF = 1
                            Else
                                ' For a count of 0-255 the high byte is sent as 0 without going
                                ' through temp1.
                                PICbuf(1) = temp2
                                PICbuf(2) = 0
                                ETdistF = 1
                            End If
                        End If
                        If SoftRev <= 10 Then
                            ' With SoftRev 10 or less, the metric path has the same two pieces as
                            ' the feet path.
                            If f2 > 126.75 Then
                                ETdist = (f2 * ra) + rb
                            Else
                                ETdist = (f2 * r0a) + r0b
                            End If
                            If ETdist < 0 Then ETdist = 0
                            ETdistSave = ETdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                temp1 = 0
                            End If
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ETdistF = 1
                        End If
                    ' Frequency 64 in metric mode for TankDist 1 floors after both pieces, as in
                    ' feet mode.
                    Case 64
                        If f2 > 126.75 Then
                            ETdist = f2 * f64a + f64b
                        Else
                            ETdist = f2 * f64c + f64d
                        End If
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        ETdistF = 1

                    ' In metric mode, frequency 69 for TankDist 1 splits through temp1 = 0, while
                    ' the feet path writes PICbuf inside each branch. Both give the same bytes.
                    Case 69
                        If f2 > 126.75 Then
                            ETdist = f2 * f69a + f69b
                        Else
                            ETdist = f2 * f69c + f69d
                        End If
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        ETdistF = 1

                    ' Frequency 80 in metric mode for TankDist 1 reads f80a to f80d with the floor
                    ' after both pieces.
                    Case 80
                        If f2 > 126.75 Then
                            ETdist = f2 * f80a + f80b
                        Else
                            ETdist = f2 * f80c + f80d
                        End If
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        ETdistF = 1

                    ' Case 148 in metric mode for TankDist 1 has two pieces on f140a to f140d and
                    ' writes PICbuf inside each branch of the split.
                    Case 148
                        If f2 > 126.75 Then
                            ETdist = f2 * f140a + f140b
                        Else
                            ETdist = f2 * f140c + f140d
                        End If
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ETdistF = 1
                        Else
                            PICbuf(1) = temp2
                            PICbuf(2) = 0
                            ETdistF = 1
                        End If

                    ' Case 51 in metric mode for TankDist 1 reads f52a to f52d.
                    Case 51
                        If f2 > 126.75 Then
                            ETdist = f2 * f52a + f52b
                        Else
                            ETdist = f2 * f52c + f52d
                        End If
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        ETdistF = 1

                    ' Case 45 in metric mode for TankDist 1 writes PICbuf inside each branch,
                    ' matching the feet path for this frequency.
                    Case 45
                        If f2 > 126.75 Then
                            ETdist = f2 * f45a + f45b
                        Else
                            ETdist = f2 * f45c + f45d
                        End If
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ETdistF = 1
                        Else
                            PICbuf(1) = temp2
                            PICbuf(2) = 0
                            ETdistF = 1
                        End If

                    ' Case 25 in metric mode for TankDist 1 reads f25a to f25d. It is the last
                    ' listed SenFrq value.
                    Case 25
                        If f2 > 126.75 Then
                            ETdist = f2 * f25a + f25b
                        Else
                            ETdist = f2 * f25c + f25d
                        End If
                        If ETdist < 0 Then ETdist = 0
                        ETdistSave = ETdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        ETdistF = 1

                End Select

                ' Shown even when no SenFrq case matched, in which case PICbuf still holds
                ' whatever the previous accepted entry left.
                Label11.Visible = True
            ElseIf TankDist = 2 Then


                ' TankDist 2 in metric mode mirrors the feet path. Results go to FTdist and
                ' FTdistSave with FTdistF, and the floor sits in the lower piece except for case
                ' 148.
                Select Case SenFrq

                    Case 0
                        If SoftRev > 10 Then
                            ' Only the r0 piece below is floored, as in the feet path for TankDist
                            ' 2.
                            If f2 > 126.75 Then
                                ETdist = (f2 * ra) + rb
                            ElseIf (f2 <= 126.75) And (f2 > 30) Then
                                ETdist = (f2 * r1a) + r1b
                            Else
                                ETdist = (f2 * r0a) + r0b
                                If ETdist < 0 Then ETdist = 0
                            End If

                            FTdist = ETdist
                            FTdistSave = FTdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                temp1 = 0
                            End If

                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            ' FTdistF marks the shared FTdist as a TankDist 2 result. FTdistT is
                            ' not cleared.
                            FTdistF = 1
                        End If
                        If SoftRev <= 10 Then
                            If f2 > 126.75 Then
                                ETdist = (f2 * ra) + rb
                            Else
                                ETdist = (f2 * r0a) + r0b
                                If ETdist < 0 Then ETdist = 0
                            End If

                            FTdist = ETdist
                            FTdistSave = FTdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                temp1 = 0
                            End If

                            PICbuf(1) = temp2
                            PICbuf(2) = temp1
                            FTdistF = 1
                        End If

                    ' Frequency 64 in metric mode for TankDist 2 floors only the f64c/f64d piece.
                    Case 64
                        If f2 > 126.75 Then
                            ETdist = f2 * f64a + f64b
                        Else
                            ETdist = f2 * f64c + f64d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistF = 1

                    ' Frequency 69 in metric mode for TankDist 2 reads f69a to f69d with the
                    ' lower-piece floor.
                    Case 69
                        If f2 > 126.75 Then
                            ETdist = f2 * f69a + f69b
                        Else
                            ETdist = f2 * f69c + f69d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2

                        PICbuf(2) = temp1
                        FTdistF = 1

                    ' Frequency 80 in metric mode for TankDist 2 follows the same pattern with
                    ' f80a to f80d.
                    Case 80
                        If f2 > 126.75 Then
                            ETdist = f2 * f80a + f80b
                        Else
                            ETdist = f2 * f80c + f80d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2

                        PICbuf(2) = temp1
                        FTdistF = 1

                    Case 148
                        If f2 > 126.75 Then
                            ETdist = f2 * f140a + f140b
                        Else
                            ETdist = f2 * f140c + f140d
                        End If
                        ' As in the feet path, case 148 for TankDist 2 floors after both pieces.
                        If ETdist < 0 Then ETdist = 0
                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If


                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistF = 1

                    ' Case 51 in metric mode for TankDist 2 reads f52a to f52d.
                    Case 51
                        If f2 > 126.75 Then
                            ETdist = f2 * f52a + f52b
                        Else
                            ETdist = f2 * f52c + f52d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If
                        PICbuf(1) = temp2

                        PICbuf(2) = temp1
                        FTdistF = 1

                    ' Case 45 in metric mode for TankDist 2 splits through temp1 = 0, unlike the
                    ' feet path's in-branch writes for this frequency.
                    Case 45
                        If f2 > 126.75 Then
                            ETdist = f2 * f45a + f45b
                        Else
                            ETdist = f2 * f45c + f45d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If


                        PICbuf(1) = temp2

                        PICbuf(2) = temp1
                        FTdistF = 1

                    ' Case 25 in metric mode for TankDist 2 reads f25a to f25d.
                    Case 25
                        If f2 > 126.75 Then
                            ETdist = f2 * f25a + f25b
                        Else
                            ETdist = f2 * f25c + f25d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2

                        PICbuf(2) = temp1
                        FTdistF = 1

                End Select

                ' Label11 is shown for TankDist 2 regardless of whether SenFrq matched.
                Label11.Visible = True
            ElseIf TankDist = 3 Then


                ' TankDist 3 in metric mode writes the same FTdist and FTdistSave as TankDist 2
                ' and marks its result with FTdistT.
                Select Case SenFrq

                    Case 0
                        If SoftRev > 10 Then
                            ' Only the r0 piece is floored for TankDist 3 frequency 0, as in the
                            ' feet path.
                            If f2 > 126.75 Then
                                ETdist = (f2 * ra) + rb
                            ElseIf (f2 <= 126.75) And (f2 > 30) Then
                                ETdist = (f2 * r1a) + r1b
                            Else
                                ETdist = (f2 * r0a) + r0b
                                If ETdist < 0 Then ETdist = 0
                            End If

                            FTdist = ETdist
                            FTdistSave = FTdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                temp1 = 0
                            End If


                            PICbuf(1) = temp2

                            PICbuf(2) = temp1
                            ' FTdistT is set while FTdistF keeps its value, so both can be 1 with
                            ' FTdist holding only this entry.
                            FTdistT = 1
                        End If
                        If SoftRev <= 10 Then
                            If f2 > 126.75 Then
                                ETdist = (f2 * ra) + rb
                            Else
                                ETdist = (f2 * r0a) + r0b
                                If ETdist < 0 Then ETdist = 0
                            End If

                            FTdist = ETdist
                            FTdistSave = FTdist
                            temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                            If Len(Hex(ETdist)) - 2 > 0 Then
                                temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                            Else
                                temp1 = 0
                            End If

                            PICbuf(1) = temp2

                            PICbuf(2) = temp1
                            FTdistT = 1
                        End If

                    ' Frequency 64 in metric mode for TankDist 3 floors only its lower piece.
                    Case 64
                        If f2 > 126.75 Then
                            ETdist = f2 * f64a + f64b
                        Else
                            ETdist = f2 * f64c + f64d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2

                        PICbuf(2) = temp1
                        FTdistT = 1

                    ' Frequency 69 in metric mode for TankDist 3 reads f69a to f69d.
                    Case 69
                        If f2 > 126.75 Then
                            ETdist = f2 * f69a + f69b
                        Else
                            ETdist = f2 * f69c + f69d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist

                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2

                        PICbuf(2) = temp1
                        FTdistT = 1

                    ' Frequency 80 in metric mode for TankDist 3 reads f80a to f80d.
                    Case 80
                        If f2 > 126.75 Then
                            ETdist = f2 * f80a + f80b
                        Else
                            ETdist = f2 * f80c + f80d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2

                        PICbuf(2) = temp1
                        FTdistT = 1

                    Case 148
                        If f2 > 126.75 Then
                            ' As in the feet path, only TankDist 3 at frequency 148 adds the third
                            ' piece below 17.5 in.
                            ETdist = f2 * f140a + f140b
                        ElseIf (f2 > 17.5) And (f2 <= 126.75) Then
                            ' The 17.5 in boundary sits near 44.45 cm. 45 cm gives about 17.72 in
                            ' and takes this middle piece, while 44 cm gives about 17.32 in and
                            ' takes the a_com piece.
                            ETdist = f2 * f140c + f140d
                        Else
                            ' No offset term here, so a zero distance maps to a zero count.
                            ETdist = f2 * a_com
                        End If

                        ' No floor runs for this case, so the stored FTdist is whichever piece's
                        ' result was computed.
                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2
                        PICbuf(2) = temp1
                        FTdistT = 1

                    ' Case 51 in metric mode for TankDist 3 reads f52a to f52d with the
                    ' lower-piece floor.
                    Case 51
                        If f2 > 126.75 Then
                            ETdist = f2 * f52a + f52b
                        Else
                            ETdist = f2 * f52c + f52d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2

                        PICbuf(2) = temp1

                        FTdistT = 1

                    ' Case 45 in metric mode for TankDist 3 reads f45a to f45d.
                    Case 45
                        If f2 > 126.75 Then
                            ETdist = f2 * f45a + f45b
                        Else
                            ETdist = f2 * f45c + f45d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))
                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2

                        PICbuf(2) = temp1

                        FTdistT = 1

                    ' Case 25 in metric mode for TankDist 3 reads f25a to f25d. It is the last
                    ' frequency handled.
                    Case 25
                        If f2 > 126.75 Then
                            ETdist = f2 * f25a + f25b
                        Else
                            ETdist = f2 * f25c + f25d
                            If ETdist < 0 Then ETdist = 0
                        End If

                        FTdist = ETdist
                        FTdistSave = FTdist
                        temp2 = Val("&H" & Microsoft.VisualBasic.Right(Hex(ETdist), 2))

                        If Len(Hex(ETdist)) - 2 > 0 Then
                            temp1 = Val("&H" & Microsoft.VisualBasic.Left(Hex(ETdist), Len(Hex(ETdist)) - 2))
                        Else
                            temp1 = 0
                        End If

                        PICbuf(1) = temp2

                        PICbuf(2) = temp1

                        FTdistT = 1

                End Select

                ' After this, control falls through to hide Frame4. An SIUNITS other than 0 or 1
                ' reaches that step having done nothing else.
                Label11.Visible = True
            End If

        End If

        ' Reached only when no check above exited early. A rejected entry keeps Frame4 visible.
        Frame4.Visible = False
    End Sub

#End Region

End Class
