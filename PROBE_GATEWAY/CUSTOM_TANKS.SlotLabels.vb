Partial Public Class CUSTOM_TANKS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These eight labels are the click targets. Their numbers step by four from 12 to 40, and each
    ''' handler sets lselect to its label number divided by four, so Label12 gives 3 and Label40
    ''' gives 10.
    ''' </summary>
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label

    ''' <summary>
    ''' Holds every line of the last file read, as returned by File.ReadAllLines. Only index 17 is
    ''' used, so each file needs at least eighteen lines or the lookup throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim DANE() As Object
    ''' <summary>
    ''' Full path of the last file read. It is rebuilt on each click, and because it is a field it
    ''' keeps that value after the handler returns.
    ''' </summary>
    Dim PATH As Object

    ''' <summary>
    ''' Records lselect 3, then opens the tank named inside the file that Label12's text points to.
    ''' The seven handlers below repeat the same steps for their own label and lselect value.
    ''' </summary>
    Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        Dim ZMIANNA As Object
        ZMIANNA = Label12.Text
        lselect = 3
        Dim ARA_WODO As Object
        ' InStr is 1-based and returns the position of the first space, or 0 when there is none.
        ' For label text "T5 DIESEL" it returns 3.
        ARA_WODO = InStr(1, ZMIANNA, " ")
        ' Taking position minus one characters keeps only the text before the space: 3 - 1 = 2
        ' gives "T5". With no space the length is -1 and Left raises ArgumentException, so the
        ' label text must contain a space.
        TNAME1 = Microsoft.VisualBasic.Left(ZMIANNA, ARA_WODO - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        ' Index 17 is the file's eighteenth line, and it must match a tank's Name for anything to
        ' open.
        TNAME = DANE(17)
        ' The checks run from TANK_1 to TANK_8, and Exit Sub stops at the first match, so if two
        ' tanks share a name the lower number wins. With no match nothing opens and CUSTOM keeps
        ' its earlier value, while lselect has already changed. Everything after Then on the line,
        ' including the Dim, runs only when the condition holds.
        If PROBE_GATEWAY.TANK_1.Name = TNAME Then CUSTOM = 1 : Dim TANK_1_CST As New TANK_1 : TANK_1_CST.Visible = True : Exit Sub
        ' Each match creates a fresh TANK_n object rather than reusing one, so repeated clicks
        ' create further instances.
        If PROBE_GATEWAY.TANK_2.Name = TNAME Then CUSTOM = 2 : Dim TANK_2_CST As New TANK_2 : TANK_2_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_3.Name = TNAME Then CUSTOM = 3 : Dim TANK_3_CST As New TANK_3 : TANK_3_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_4.Name = TNAME Then CUSTOM = 4 : Dim TANK_4_CST As New TANK_4 : TANK_4_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_5.Name = TNAME Then CUSTOM = 5 : Dim TANK_5_CST As New TANK_5 : TANK_5_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_6.Name = TNAME Then CUSTOM = 6 : Dim TANK_6_CST As New TANK_6 : TANK_6_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_7.Name = TNAME Then CUSTOM = 7 : Dim TANK_7_CST As New TANK_7 : TANK_7_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_8.Name = TNAME Then CUSTOM = 8 : Dim TANK_8_CST As New TANK_8 : TANK_8_CST.Visible = True : Exit Sub
    End Sub
    ''' <summary>
    ''' Same steps as Label12_Click, with lselect 4.
    ''' </summary>
    Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        Dim ZMIANNA As Object
        ZMIANNA = Label16.Text
        lselect = 4
        Dim ARA_WODO As Object
        ARA_WODO = InStr(1, ZMIANNA, " ")
        TNAME1 = Microsoft.VisualBasic.Left(ZMIANNA, ARA_WODO - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        ' As in every handler, the name comes from the file and not from the label, so the label
        ' text only selects which file to read.
        TNAME = DANE(17)
        If PROBE_GATEWAY.TANK_1.Name = TNAME Then CUSTOM = 1 : Dim TANK_1_CST As New TANK_1 : TANK_1_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_2.Name = TNAME Then CUSTOM = 2 : Dim TANK_2_CST As New TANK_2 : TANK_2_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_3.Name = TNAME Then CUSTOM = 3 : Dim TANK_3_CST As New TANK_3 : TANK_3_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_4.Name = TNAME Then CUSTOM = 4 : Dim TANK_4_CST As New TANK_4 : TANK_4_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_5.Name = TNAME Then CUSTOM = 5 : Dim TANK_5_CST As New TANK_5 : TANK_5_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_6.Name = TNAME Then CUSTOM = 6 : Dim TANK_6_CST As New TANK_6 : TANK_6_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_7.Name = TNAME Then CUSTOM = 7 : Dim TANK_7_CST As New TANK_7 : TANK_7_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_8.Name = TNAME Then CUSTOM = 8 : Dim TANK_8_CST As New TANK_8 : TANK_8_CST.Visible = True : Exit Sub
    End Sub
    ''' <summary>
    ''' Same steps with lselect 5. Setting lselect after InStr instead of before changes nothing,
    ''' because neither step reads the other's result.
    ''' </summary>
    Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        Dim ZMIANNA As Object
        ZMIANNA = Label20.Text
        Dim ARA_WODO As Object
        ARA_WODO = InStr(1, ZMIANNA, " ")
        lselect = 5
        TNAME1 = Microsoft.VisualBasic.Left(ZMIANNA, ARA_WODO - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        ' DANE is replaced on every click, so after this line it no longer holds the previously
        ' read file.
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)
        If PROBE_GATEWAY.TANK_1.Name = TNAME Then CUSTOM = 1 : Dim TANK_1_CST As New TANK_1 : TANK_1_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_2.Name = TNAME Then CUSTOM = 2 : Dim TANK_2_CST As New TANK_2 : TANK_2_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_3.Name = TNAME Then CUSTOM = 3 : Dim TANK_3_CST As New TANK_3 : TANK_3_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_4.Name = TNAME Then CUSTOM = 4 : Dim TANK_4_CST As New TANK_4 : TANK_4_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_5.Name = TNAME Then CUSTOM = 5 : Dim TANK_5_CST As New TANK_5 : TANK_5_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_6.Name = TNAME Then CUSTOM = 6 : Dim TANK_6_CST As New TANK_6 : TANK_6_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_7.Name = TNAME Then CUSTOM = 7 : Dim TANK_7_CST As New TANK_7 : TANK_7_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_8.Name = TNAME Then CUSTOM = 8 : Dim TANK_8_CST As New TANK_8 : TANK_8_CST.Visible = True : Exit Sub
    End Sub
    ''' <summary>
    ''' Same steps with lselect 6.
    ''' </summary>
    Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        Dim ZMIANNA As Object
        ZMIANNA = Label24.Text
        Dim ARA_WODO As Object
        ARA_WODO = InStr(1, ZMIANNA, " ")
        lselect = 6
        TNAME1 = Microsoft.VisualBasic.Left(ZMIANNA, ARA_WODO - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)
        ' CUSTOM is assigned before the new object is created, so CUSTOM already holds the tank's
        ' number when the object is constructed.
        If PROBE_GATEWAY.TANK_1.Name = TNAME Then CUSTOM = 1 : Dim TANK_1_CST As New TANK_1 : TANK_1_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_2.Name = TNAME Then CUSTOM = 2 : Dim TANK_2_CST As New TANK_2 : TANK_2_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_3.Name = TNAME Then CUSTOM = 3 : Dim TANK_3_CST As New TANK_3 : TANK_3_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_4.Name = TNAME Then CUSTOM = 4 : Dim TANK_4_CST As New TANK_4 : TANK_4_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_5.Name = TNAME Then CUSTOM = 5 : Dim TANK_5_CST As New TANK_5 : TANK_5_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_6.Name = TNAME Then CUSTOM = 6 : Dim TANK_6_CST As New TANK_6 : TANK_6_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_7.Name = TNAME Then CUSTOM = 7 : Dim TANK_7_CST As New TANK_7 : TANK_7_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_8.Name = TNAME Then CUSTOM = 8 : Dim TANK_8_CST As New TANK_8 : TANK_8_CST.Visible = True : Exit Sub
    End Sub
    ''' <summary>
    ''' Same steps with lselect 7.
    ''' </summary>
    Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click
        Dim ZMIANNA As Object
        ZMIANNA = Label28.Text
        Dim ARA_WODO As Object
        ARA_WODO = InStr(1, ZMIANNA, " ")
        lselect = 7
        ' TNAME1 is written to a shared variable, not a local one, so it keeps the file name of
        ' the last click after the handler ends.
        TNAME1 = Microsoft.VisualBasic.Left(ZMIANNA, ARA_WODO - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)
        If PROBE_GATEWAY.TANK_1.Name = TNAME Then CUSTOM = 1 : Dim TANK_1_CST As New TANK_1 : TANK_1_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_2.Name = TNAME Then CUSTOM = 2 : Dim TANK_2_CST As New TANK_2 : TANK_2_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_3.Name = TNAME Then CUSTOM = 3 : Dim TANK_3_CST As New TANK_3 : TANK_3_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_4.Name = TNAME Then CUSTOM = 4 : Dim TANK_4_CST As New TANK_4 : TANK_4_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_5.Name = TNAME Then CUSTOM = 5 : Dim TANK_5_CST As New TANK_5 : TANK_5_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_6.Name = TNAME Then CUSTOM = 6 : Dim TANK_6_CST As New TANK_6 : TANK_6_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_7.Name = TNAME Then CUSTOM = 7 : Dim TANK_7_CST As New TANK_7 : TANK_7_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_8.Name = TNAME Then CUSTOM = 8 : Dim TANK_8_CST As New TANK_8 : TANK_8_CST.Visible = True : Exit Sub
    End Sub
    ''' <summary>
    ''' Same steps with lselect 8.
    ''' </summary>
    Sub Label32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label32.Click
        Dim ZMIANNA As Object
        ZMIANNA = Label32.Text
        Dim ARA_WODO As Object
        ARA_WODO = InStr(1, ZMIANNA, " ")
        lselect = 8
        TNAME1 = Microsoft.VisualBasic.Left(ZMIANNA, ARA_WODO - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        ' When this index fails because the file is too short, TNAME keeps its earlier value, but
        ' lselect, TNAME1 and PATH have already been updated.
        TNAME = DANE(17)
        If PROBE_GATEWAY.TANK_1.Name = TNAME Then CUSTOM = 1 : Dim TANK_1_CST As New TANK_1 : TANK_1_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_2.Name = TNAME Then CUSTOM = 2 : Dim TANK_2_CST As New TANK_2 : TANK_2_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_3.Name = TNAME Then CUSTOM = 3 : Dim TANK_3_CST As New TANK_3 : TANK_3_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_4.Name = TNAME Then CUSTOM = 4 : Dim TANK_4_CST As New TANK_4 : TANK_4_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_5.Name = TNAME Then CUSTOM = 5 : Dim TANK_5_CST As New TANK_5 : TANK_5_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_6.Name = TNAME Then CUSTOM = 6 : Dim TANK_6_CST As New TANK_6 : TANK_6_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_7.Name = TNAME Then CUSTOM = 7 : Dim TANK_7_CST As New TANK_7 : TANK_7_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_8.Name = TNAME Then CUSTOM = 8 : Dim TANK_8_CST As New TANK_8 : TANK_8_CST.Visible = True : Exit Sub
    End Sub
    ''' <summary>
    ''' Same steps with lselect 9.
    ''' </summary>
    Sub Label36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label36.Click
        Dim ZMIANNA As Object
        ZMIANNA = Label36.Text
        Dim ARA_WODO As Object
        ARA_WODO = InStr(1, ZMIANNA, " ")
        lselect = 9
        TNAME1 = Microsoft.VisualBasic.Left(ZMIANNA, ARA_WODO - 1)
        ' Only the text before the first space reaches the path, so "T5 DIESEL" and "T5 SPARE"
        ' read the same file.
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)
        If PROBE_GATEWAY.TANK_1.Name = TNAME Then CUSTOM = 1 : Dim TANK_1_CST As New TANK_1 : TANK_1_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_2.Name = TNAME Then CUSTOM = 2 : Dim TANK_2_CST As New TANK_2 : TANK_2_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_3.Name = TNAME Then CUSTOM = 3 : Dim TANK_3_CST As New TANK_3 : TANK_3_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_4.Name = TNAME Then CUSTOM = 4 : Dim TANK_4_CST As New TANK_4 : TANK_4_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_5.Name = TNAME Then CUSTOM = 5 : Dim TANK_5_CST As New TANK_5 : TANK_5_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_6.Name = TNAME Then CUSTOM = 6 : Dim TANK_6_CST As New TANK_6 : TANK_6_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_7.Name = TNAME Then CUSTOM = 7 : Dim TANK_7_CST As New TANK_7 : TANK_7_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_8.Name = TNAME Then CUSTOM = 8 : Dim TANK_8_CST As New TANK_8 : TANK_8_CST.Visible = True : Exit Sub
    End Sub
    ''' <summary>
    ''' Label40 is the last label and gives the highest lselect value, 10.
    ''' </summary>
    Sub Label40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label40.Click
        Dim ZMIANNA As Object
        ZMIANNA = Label40.Text
        Dim ARA_WODO As Object
        ARA_WODO = InStr(1, ZMIANNA, " ")
        lselect = 10
        TNAME1 = Microsoft.VisualBasic.Left(ZMIANNA, ARA_WODO - 1)
        ' The folder part of the path is identical in all eight handlers, so only TNAME1 decides
        ' which file is read.
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)
        If PROBE_GATEWAY.TANK_1.Name = TNAME Then CUSTOM = 1 : Dim TANK_1_CST As New TANK_1 : TANK_1_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_2.Name = TNAME Then CUSTOM = 2 : Dim TANK_2_CST As New TANK_2 : TANK_2_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_3.Name = TNAME Then CUSTOM = 3 : Dim TANK_3_CST As New TANK_3 : TANK_3_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_4.Name = TNAME Then CUSTOM = 4 : Dim TANK_4_CST As New TANK_4 : TANK_4_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_5.Name = TNAME Then CUSTOM = 5 : Dim TANK_5_CST As New TANK_5 : TANK_5_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_6.Name = TNAME Then CUSTOM = 6 : Dim TANK_6_CST As New TANK_6 : TANK_6_CST.Visible = True : Exit Sub
        If PROBE_GATEWAY.TANK_7.Name = TNAME Then CUSTOM = 7 : Dim TANK_7_CST As New TANK_7 : TANK_7_CST.Visible = True : Exit Sub
        ' TANK_8 is the final candidate. If it does not match either, the handler ends without
        ' opening anything.
        If PROBE_GATEWAY.TANK_8.Name = TNAME Then CUSTOM = 8 : Dim TANK_8_CST As New TANK_8 : TANK_8_CST.Visible = True : Exit Sub
    End Sub

End Class
