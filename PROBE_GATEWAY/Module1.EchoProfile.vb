Option Strict Off
Option Explicit On
Imports System.IO

Partial Module Module1

    ''' <summary>
    ''' CheckID sets this. It reads the compared value from each file into it, and on a match
    ''' replaces it with that file's number, 1 to 7.
    ''' </summary>
    Public tankid As Integer
    ''' <summary>
    ''' When this is 0, DispProf hands a SoftRev below 9, or a SoftRev of 20, to DispProf8.
    ''' </summary>
    Public mini_flg As Integer
    ''' <summary>
    ''' In DispProf8, a nonzero value with Radar 0 skips both the frame rewind and the
    ''' end-of-capture check.
    ''' </summary>
    Public miniprobe As Integer
    ''' <summary>
    ''' With 0, each frame is plotted into Form3's chart and the echo is marked. With 1, frames are
    ''' stored without plotting and the capture ends once the last frame number for psize arrives.
    ''' </summary>
    Public logprof As Integer
    ''' <summary>
    ''' Holds the B2I result from the latest frame, taken before any division or peak search.
    ''' </summary>
    Public markerD As Long
    Public SoftRev As Integer
    ''' <summary>
    ''' Highest chart row written. ProfTab points above it are stored but not plotted.
    ''' </summary>
    Public NBpoints As Integer
    ''' <summary>
    ''' Character position in WorkBuff read into A0 for B2I. Pecho1 supplies A1.
    ''' </summary>
    Public Const Pecho0 As Integer = 47
    ''' <summary>
    ''' Points per frame, taken from characters 3 to 67 of InBuffer. It is also the stride between
    ''' frames in ProfTab, so frame zz fills ProfTab(zz * 65 + 1) to ProfTab(zz * 65 + 65). Frame 2
    ''' fills 131 to 195.
    ''' </summary>
    Public Const echoFT0 As Integer = 65

    ''' <summary>
    ''' Frames per logged profile, set from SenFrq or the radar frame count when logging. DispProf8
    ''' also uses it to wrap a rewound frame 0 to the last slot, so it must already be set by an
    ''' earlier pass.
    ''' </summary>
    Public psize As Integer
    ''' <summary>
    ''' Any nonzero value stops both display functions from storing or drawing frames.
    ''' </summary>
    Public FreezeProfile As Integer
    ''' <summary>
    ''' Both display functions do nothing unless this is 1. They set it to 0 when a logged profile
    ''' is complete.
    ''' </summary>
    Public form3fl As Integer
    ''' <summary>
    ''' Set to 1 when DispProf8 finds a point above 60 in a frame numbered 0. It is recomputed only
    ''' on frame 0, so later frames reuse that result.
    ''' </summary>
    Public ptemp As Integer
    ''' <summary>
    ''' Index into SensTab of the value that CheckID looks for.
    ''' </summary>
    Public Soffset As Integer
    ''' <summary>
    ''' Must be 2 for frames to be taken. It is set to 1 when a logged profile is complete.
    ''' </summary>
    Public EchoProfile As Integer
    Public profFlag As Integer
    ''' <summary>
    ''' Handles one received profile frame when DispProf sends it here. It stores the frame's points
    ''' in ProfTab and plots them. It then takes the echo position from WorkBuff, refines it with a
    ''' local peak search and marks it on the chart. When logging, it ends the capture after the
    ''' last frame.
    ''' </summary>
    Public Function DispProf8() As Integer

        Dim A0 As Byte
        Dim A1 As Byte
        Dim ind As Integer
        Dim zz As Integer
        Dim loc As Long
        Dim Data0 As Integer
        Dim cnt As Long
        Dim loc1 As Integer
        Dim loc2 As Integer
        Dim Sid As Integer


        If form3fl <> 1 Then
            Exit Function
        End If
        ' Passed as the first argument of SelectPart to choose the chart part that marks the echo.
        Sid = 7 'Sensor ID

        ' All three gates must hold. Otherwise only the form3fl check at the end runs.
        If profFlag = 1 And EchoProfile = 2 And FreezeProfile = 0 Then
            ' Character 2 of InBuffer carries the frame number zz.
            zz = AscW(Mid(InBuffer, 2, 1))
            ' Only a frame numbered 0 is scanned. If none of its 65 points exceeds 60, ptemp stays
            ' 0.
            If zz = 0 Then
                ptemp = 0
                For ind = 1 To echoFT0
                    If Radar = 0 And miniprobe = 0 Then
                        Data0 = AscW(Mid(InBuffer, ind + 2, 1))
                    Else
                        Data0 = AscW(Mid(InBuffer, ind + 2, 1))
                    End If
                    ' The first point above 60 sets ptemp and stops the scan.
                    If Data0 > 60 Then
                        ptemp = 1
                        Exit For
                    End If
                Next ind
            End If
            ' With Radar 0, miniprobe 0 and ptemp 0, every frame is stored one slot lower and
            ' frame 0 wraps to the last slot. With psize 10, frame 0 is stored as frame 9 and
            ' frame 3 as frame 2.
            If Radar = 0 And miniprobe = 0 Then
                If ptemp = 0 Then
                    zz = zz - 1
                    If zz < 0 Then
                        zz = psize - 1
                    End If
                End If
            End If
            ' Drops frame numbers whose slot would pass the end of ProfTab. With an upper bound of
            ' 2100, frame 31 ends at 2080 and is kept, while frame 32 would end at 2145 and is
            ' dropped.
            If zz < 0 Or (zz + 1) * echoFT0 > UBound(ProfTab) Then
                Exit Function
            End If

            ' Copies the character codes of the 65 points into this frame's slot.
            For ind = 1 To echoFT0
                If Radar = 1 Then
                    ProfTab(ind + (zz * echoFT0)) = AscW(Mid(InBuffer, ind + 2, 1))
                Else
                    ProfTab(ind + (zz * echoFT0)) = AscW(Mid(InBuffer, ind + 2, 1))
                End If
            Next ind

            If logprof = 0 Then
                ' Chart redraw is paused while the 65 points are set. It resumes after the marker
                ' is placed.
                Form3.MSChart1.Repaint = False
                For ind = 1 To echoFT0
                    ' Points past NBpoints stay in ProfTab but get no chart row.
                    If ind + (zz * echoFT0) <= NBpoints Then
                        With Form3.MSChart1
                            .Row = ind + (zz * echoFT0)
                            .Column = 1
                            ' Values below 15 are raised to 16 in ProfTab itself, not only on the
                            ' chart, so the peak search below also sees 16. This happens only when
                            ' plotting.
                            If ProfTab(ind + (zz * echoFT0)) < 15 Then
                                ProfTab(ind + (zz * echoFT0)) = 16
                            End If
                            .Data = ProfTab(ind + (zz * echoFT0))
                        End With
                    End If
                Next ind
            End If

            ' A0 and A1 come from WorkBuff, not from the frame in InBuffer.
            A0 = AscW(Mid((WorkBuff), Pecho0, 1))
            A1 = AscW(Mid((WorkBuff), Pecho1, 1))
            markerD = B2I(A1, A0)
            If Radar = 0 Then
                ' Each listed SenFrq divides the B2I result into a ProfTab index. Frequency 25
                ' divides by 35 and the others by 70. An unlisted frequency leaves loc at 0.
                Select Case SenFrq
                    Case 25
                        ' Example: a B2I result of 7000 gives loc 200 and cnt 10400, so the search
                        ' runs over 180 to 220.
                        loc = B2I(A1, A0) \ 35
                        cnt = loc * 52
                        ' Below 1500 there is no search and loc is kept. From 1500 to below 2500
                        ' the window is loc ± 10, and above 2500 it is loc ± 20. A cnt of exactly
                        ' 2500 matches no branch.
                        If cnt < 1500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                ' Each point is compared with the current loc, so loc follows the
                                ' highest value seen. Because the test is strictly greater, an
                                ' equal value never moves it.
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If
                    Case 64
                        ' Example: 7000 \ 70 = 100, so cnt is 5200 and the window is 80 to 120. A
                        ' result of 1400 gives loc 20 and cnt 1040, so no search runs.
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 1500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If
                    Case 69
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 1500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If
                    Case 51
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 1500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If

                    Case 45
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 1500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If

                    Case 148
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 1500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If
                    Case 80
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 1500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If
                End Select

            ElseIf Radar = 1 Then
                ' The radar path divides by 54. A result of 5400 gives loc 100 and cnt 5200, so
                ' the window is 80 to 120.
                loc = B2I(A1, A0) \ 54
                cnt = loc * 52
                If cnt < 1500 Then
                ElseIf cnt < 2500 Then
                    loc1 = loc - 10
                    loc2 = loc + 10
                    For ind = loc1 To loc2
                        If ProfTab(ind) > ProfTab(loc) Then
                            loc = ind
                        End If
                    Next ind
                ElseIf cnt > 2500 Then
                    loc1 = loc - 20
                    loc2 = loc + 20
                    For ind = loc1 To loc2
                        If ProfTab(ind) > ProfTab(loc) Then
                            loc = ind
                        End If
                    Next ind
                End If
                ' With PIPEflg 1, the refined index is scaled by DiamFac after the search, so the
                ' marker can land outside the searched window.
                If PIPEflg = 1 Then
                    loc = DiamFac * loc
                End If
            End If

            If logprof = 0 Then
                ' Moves the chart's current row to loc and selects that point with part Sid so the
                ' echo is marked.
                Form3.MSChart1.Row = loc
                Form3.MSChart1.SelectPart(CShort(Sid), 1, CShort(loc), 0, 0)
                Form3.MSChart1.Repaint = True
            End If
            ' When logging, psize is set from the frequency. The capture ends when zz, after any
            ' rewind, equals psize - 2; for frequency 64 that is zz 8.
            If logprof = 1 Then
                If Radar = 0 Then
                    ' A frequency not listed here keeps the previous psize.
                    Select Case SenFrq
                        Case 0
                            psize = 4
                        Case 64
                            psize = 10
                        Case 69
                            psize = 10
                        Case 80
                            psize = 5
                        Case 148
                            psize = 5
                        Case 51
                            psize = 20
                        Case 45
                            psize = 20
                        Case 25
                            psize = 30
                    End Select
                    If miniprobe = 0 And zz = psize - 2 Then
                        EchoProfile = 1
                        form3fl = 0
                        Exit Function
                    End If
                Else
                    ' A radar capture ends at frame 3 with psize 4.
                    If Radar = 1 And zz = 3 Then
                        psize = 4
                        EchoProfile = 1
                        form3fl = 0
                        Exit Function
                    End If
                End If
            End If
        End If

        ' The paths above that clear form3fl exit before reaching this point.
        If form3fl = 0 Then
            Form3.Close()
            Exit Function
        End If

    End Function
    ''' <summary>
    ''' Entry point for a received profile frame. When mini_flg is 0 and SoftRev is below 9 or
    ''' equals 20, the frame goes to DispProf8. Otherwise it is handled much like DispProf8, but
    ''' with no frame rewind, no redraw pause, lower no-search limits and different windows. Radar
    ''' captures here can run to 4, 10 or 12 frames.
    ''' </summary>
    Public Function DispProf() As Integer
        Dim Sid As Integer
        Dim A0 As Byte
        Dim A1 As Byte
        Dim ind As Integer
        Dim zz As Integer
        Dim cnt As Long
        Dim loc As Long
        Dim loc1 As Integer
        Dim loc2 As Integer


        ' Form3 gets focus on every call, even when the frame is then ignored.
        Form3.Focus()
        If mini_flg = 0 Then
            If SoftRev < 9 Or SoftRev = 20 Then
                Call DispProf8()
                Exit Function
            End If
        End If

        If form3fl <> 1 Then
            Exit Function
        End If
        Sid = 7 'Sensor ID

        If profFlag = 1 And EchoProfile = 2 And FreezeProfile = 0 Then
            ' The frame number is used exactly as sent, with no rewind.
            zz = AscW(Mid(InBuffer, 2, 1))
            If zz < 0 Or (zz + 1) * echoFT0 > UBound(ProfTab) Then
                Exit Function
            End If
            For ind = 1 To echoFT0
                If Radar = 1 Then
                    ProfTab(ind + (zz * echoFT0)) = AscW(Mid(InBuffer, ind + 2, 1))
                Else
                    ProfTab(ind + (zz * echoFT0)) = AscW(Mid(InBuffer, ind + 2, 1))
                End If
            Next ind

            If logprof = 0 Then
                For ind = 1 To echoFT0
                    If ind + (zz * echoFT0) <= NBpoints Then
                        With Form3.MSChart1
                            .Row = ind + (zz * echoFT0)
                            .Column = 1
                            If ProfTab(ind + (zz * echoFT0)) < 15 Then
                                ProfTab(ind + (zz * echoFT0)) = 16
                            End If
                            .Data = ProfTab(ind + (zz * echoFT0))
                        End With
                    End If
                Next ind
            End If

            A0 = AscW(Mid((WorkBuff), Pecho0, 1))
            A1 = AscW(Mid((WorkBuff), Pecho1, 1))
            markerD = B2I(A1, A0)
            If Radar = 0 Then
                Select Case SenFrq
                    Case 25
                        loc = B2I(A1, A0) \ 35
                        cnt = loc * 52
                        ' Below 500 there is no search. The window here is loc ± 30, with the low
                        ' end clamped at 0.
                        If cnt < 500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 30
                            If loc1 < 0 Then loc1 = 0
                            loc2 = loc + 30
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If
                    Case 64
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If
                    Case 69
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If
                    Case 51
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If

                    Case 45
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If

                    Case 148
                        ' Frequency 148 divides and multiplies by 30 and skips the search below
                        ' 300. A result of 3000 gives loc 100 and cnt 3000, so the window is 80 to
                        ' 120.
                        loc = B2I(A1, A0) \ 30
                        cnt = loc * 30
                        If cnt < 300 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If
                    Case 80
                        loc = B2I(A1, A0) \ 70
                        cnt = loc * 52
                        If cnt < 500 Then
                        ElseIf cnt < 2500 Then
                            loc1 = loc - 10
                            loc2 = loc + 10
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        ElseIf cnt > 2500 Then
                            loc1 = loc - 20
                            loc2 = loc + 20
                            For ind = loc1 To loc2
                                If ProfTab(ind) > ProfTab(loc) Then
                                    loc = ind
                                End If
                            Next ind
                        End If
                End Select

            ElseIf Radar = 1 Then
                loc = B2I(A1, A0) \ 54
                cnt = loc * 52
                ' From 1400 up, the window is loc ± 5. A result of 5400 gives loc 100 and searches
                ' 95 to 105.
                If cnt < 1400 Then
                ElseIf cnt <= 1500 Then
                    loc1 = loc - 5
                    loc2 = loc + 5
                    For ind = loc1 To loc2
                        If ProfTab(ind) > ProfTab(loc) Then
                            loc = ind
                        End If
                    Next ind
                ElseIf cnt >= 1500 Then
                    loc1 = loc - 5
                    loc2 = loc + 5
                    For ind = loc1 To loc2
                        If ProfTab(ind) > ProfTab(loc) Then
                            loc = ind
                        End If
                    Next ind
                End If
                If PIPEflg = 1 Then
                    loc = DiamFac * loc
                End If
            End If

            ' Unlike DispProf8, this path never toggles Repaint.
            If logprof = 0 Then
                Form3.MSChart1.Row = loc
                Form3.MSChart1.SelectPart(CShort(Sid), 1, CShort(loc), 0, 0)
            End If
            If logprof = 1 Then
                If Radar = 0 Then
                    Select Case SenFrq
                        Case 0
                            psize = 4
                        Case 64
                            psize = 10
                        Case 69
                            psize = 10
                        Case 80
                            psize = 5
                        Case 148
                            psize = 5
                        Case 51
                            psize = 20
                        Case 45
                            psize = 20
                        Case 25
                            psize = 30
                    End Select
                    ' Unlike DispProf8, this check does not depend on miniprobe.
                    If zz = psize - 2 Then
                        EchoProfile = 1
                        form3fl = 0
                        Exit Function
                    End If
                Else
                    ' Whichever of frames 3, 9 or 11 arrives first ends the radar capture, setting
                    ' psize to 4, 10 or 12.
                    If Radar = 1 And zz = 3 Then
                        psize = 4
                        EchoProfile = 1
                        form3fl = 0
                        Exit Function
                    End If
                    If Radar = 1 And zz = 9 Then
                        psize = 10
                        EchoProfile = 1
                        form3fl = 0
                        Exit Function
                    End If
                    If Radar = 1 And zz = 11 Then
                        psize = 12
                        EchoProfile = 1
                        form3fl = 0
                        Exit Function
                    End If
                End If
            End If
        End If
        If form3fl = 0 Then
            Form3.Close()
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Looks for SensTab(Soffset) in TANK1.txt to TANK7.txt. On a match it returns 1 and sets
    ''' tankid to that file's number; otherwise it returns 0.
    ''' </summary>
    Public Function CheckID() As Object
        Dim myFile As String
        Dim ff As Integer
        Dim file_array() As String

        CheckID = 0
        For ff = 1 To 7
            myFile = locpath & "\um_PROBE\GatewayPC_NET\TANK" & CStr(ff) & ".txt"
            ' Each file is read whole, but only its second line (index 1) is used, and CInt throws
            ' if that line is not numeric. A missing file makes ReadAllLines throw, which ends the
            ' search.
            file_array = File.ReadAllLines(myFile)
            tankid = CInt(file_array(1))
            If tankid = SensTab(Soffset) Then
                CheckID = 1
                tankid = ff
                Exit For
            Else
                ' With no match, tankid keeps the value read from TANK7.txt.
                CheckID = 0
            End If
        Next ff
    End Function
    ''' <summary>
    ''' Holds 2101 entries, 0 to 2100. Frame slots start at 1, so index 0 is read only when a
    ''' peak-search window reaches it.
    ''' </summary>
    Public ProfTab(2100) As Integer
    ''' <summary>
    ''' Holds 54 entries, 0 to 53, indexed by Soffset.
    ''' </summary>
    Public SensTab(53) As Integer

End Module
