' Opens a tank window when one of eight slot labels is clicked. Every handler follows the same
' path: it takes the label text up to the first space as a file name, records a slot number in
' lselect, reads the matching text file under locpath, and takes its eighteenth line as a tank
' name. That name is compared in turn with the Name of the default instances of TANK_1 to TANK_8.
' The first match stores its number in CUSTOM and shows a new instance of that form. The handlers
' keep no local results: lselect, TNAME1, PATH, DANE, TNAME and CUSTOM are written to members
' outside these handlers, so they hold the last click's values for whatever reads them next.
Partial Public Class CUSTOM_TANKS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses can attach the Click handlers. The slot numbers
    ''' run from 11 for Label44 to 18 for Label72, one step for every four label numbers.
    ''' </summary>
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label

    ''' <summary>
    ''' Slot 11. The seven other handlers repeat these steps with only the label and the lselect
    ''' value changed, so a change to the file layout or the tank list has to be made in all eight.
    ''' </summary>
    Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label44.Click

        ' Declared As Object, so InStr and the ind - 1 subtraction are resolved by late binding at
        ' run time.
        Dim tytul As Object
        Dim ind As Object
        tytul = Label44.Text
        ' InStr is 1-based: for a label reading "ABC 12" it returns 4, and Left(tytul, 3) below
        ' gives "ABC". With no space it returns 0, so Left gets a length of -1 and raises an
        ' ArgumentException. A leading space gives an empty name.
        ind = InStr(1, tytul, " ")
        ' Set before the name is cut and the file is read. If either step throws, lselect already
        ' holds 11 while the other shared values keep the previous click's data.
        lselect = 11
        TNAME1 = Microsoft.VisualBasic.Left(tytul, ind - 1)
        ' The file name is the label's first word plus .txt, in the um_PROBE\GatewayPC_NET folder
        ' under locpath. ReadAllLines throws if that file is missing.
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        ' Index 17 is the file's eighteenth line. A file with fewer lines raises
        ' IndexOutOfRangeException before any form opens.
        TNAME = DANE(17)

        ' Each TANK_n.Name reads that form's default instance. The branches are tried in order, so
        ' if two forms shared a name the lower number would win. With no match nothing opens and
        ' CUSTOM keeps its old value.
        If TANK_1.Name = TNAME Then
            ' CUSTOM is assigned before New, so it already holds the slot's tank number while the
            ' form is constructed. Each click builds a fresh instance instead of showing the
            ' default one, so repeated clicks open separate windows.
            CUSTOM = 1 : Dim T1 As New TANK_1 : T1.Visible = True
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2 : Dim T2 As New TANK_2 : T2.Visible = True
        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3 : Dim T3 As New TANK_3 : T3.Visible = True
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4 : Dim T4 As New TANK_4 : T4.Visible = True
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5 : Dim T5 As New TANK_5 : T5.Visible = True
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6 : Dim T6 As New TANK_6 : T6.Visible = True
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7 : Dim T7 As New TANK_7 : T7.Visible = True
        ElseIf TANK_8.Name = TNAME Then
            CUSTOM = 8 : Dim T8 As New TANK_8 : T8.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Slot 12; same steps as Label44_Click.
    ''' </summary>
    Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label48.Click

        Dim tytul As Object
        Dim ind As Object
        tytul = Label48.Text
        ind = InStr(1, tytul, " ")
        lselect = 12
        TNAME1 = Microsoft.VisualBasic.Left(tytul, ind - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)

        If TANK_1.Name = TNAME Then
            CUSTOM = 1 : Dim T1 As New TANK_1 : T1.Visible = True
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2 : Dim T2 As New TANK_2 : T2.Visible = True
        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3 : Dim T3 As New TANK_3 : T3.Visible = True
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4 : Dim T4 As New TANK_4 : T4.Visible = True
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5 : Dim T5 As New TANK_5 : T5.Visible = True
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6 : Dim T6 As New TANK_6 : T6.Visible = True
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7 : Dim T7 As New TANK_7 : T7.Visible = True
        ElseIf TANK_8.Name = TNAME Then
            CUSTOM = 8 : Dim T8 As New TANK_8 : T8.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Slot 13; same steps as Label44_Click.
    ''' </summary>
    Sub Label52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label52.Click

        Dim tytul As Object
        Dim ind As Object
        tytul = Label52.Text
        ind = InStr(1, tytul, " ")
        lselect = 13
        TNAME1 = Microsoft.VisualBasic.Left(tytul, ind - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)

        If TANK_1.Name = TNAME Then
            CUSTOM = 1 : Dim T1 As New TANK_1 : T1.Visible = True
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2 : Dim T2 As New TANK_2 : T2.Visible = True
        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3 : Dim T3 As New TANK_3 : T3.Visible = True
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4 : Dim T4 As New TANK_4 : T4.Visible = True
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5 : Dim T5 As New TANK_5 : T5.Visible = True
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6 : Dim T6 As New TANK_6 : T6.Visible = True
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7 : Dim T7 As New TANK_7 : T7.Visible = True
        ElseIf TANK_8.Name = TNAME Then
            CUSTOM = 8 : Dim T8 As New TANK_8 : T8.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Slot 14; same steps as Label44_Click.
    ''' </summary>
    Sub Label56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label56.Click

        Dim tytul As Object
        Dim ind As Object
        tytul = Label56.Text
        ind = InStr(1, tytul, " ")
        lselect = 14
        TNAME1 = Microsoft.VisualBasic.Left(tytul, ind - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)

        If TANK_1.Name = TNAME Then
            CUSTOM = 1 : Dim T1 As New TANK_1 : T1.Visible = True
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2 : Dim T2 As New TANK_2 : T2.Visible = True
        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3 : Dim T3 As New TANK_3 : T3.Visible = True
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4 : Dim T4 As New TANK_4 : T4.Visible = True
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5 : Dim T5 As New TANK_5 : T5.Visible = True
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6 : Dim T6 As New TANK_6 : T6.Visible = True
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7 : Dim T7 As New TANK_7 : T7.Visible = True
        ElseIf TANK_8.Name = TNAME Then
            CUSTOM = 8 : Dim T8 As New TANK_8 : T8.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Slot 15. The steps are the same, but lselect is assigned after the path is built. A label
    ''' without a space therefore throws before lselect changes, unlike in the slot 11 to 14
    ''' handlers.
    ''' </summary>
    Sub Label60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label60.Click

        Dim tytul As Object
        Dim ind As Object
        tytul = Label60.Text
        ind = InStr(1, tytul, " ")
        TNAME1 = Microsoft.VisualBasic.Left(tytul, ind - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        lselect = 15
        ' lselect is still set before ReadAllLines, so a missing file leaves lselect at 15.
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)

        If TANK_1.Name = TNAME Then
            CUSTOM = 1 : Dim T1 As New TANK_1 : T1.Visible = True
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2 : Dim T2 As New TANK_2 : T2.Visible = True
        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3 : Dim T3 As New TANK_3 : T3.Visible = True
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4 : Dim T4 As New TANK_4 : T4.Visible = True
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5 : Dim T5 As New TANK_5 : T5.Visible = True
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6 : Dim T6 As New TANK_6 : T6.Visible = True
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7 : Dim T7 As New TANK_7 : T7.Visible = True
        ElseIf TANK_8.Name = TNAME Then
            CUSTOM = 8 : Dim T8 As New TANK_8 : T8.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Slot 16, with lselect set after the path as in Label60_Click.
    ''' </summary>
    Sub Label64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label64.Click

        Dim tytul As Object
        Dim ind As Object
        tytul = Label64.Text
        ind = InStr(1, tytul, " ")
        TNAME1 = Microsoft.VisualBasic.Left(tytul, ind - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        lselect = 16
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)

        If TANK_1.Name = TNAME Then
            CUSTOM = 1 : Dim T1 As New TANK_1 : T1.Visible = True
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2 : Dim T2 As New TANK_2 : T2.Visible = True
        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3 : Dim T3 As New TANK_3 : T3.Visible = True
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4 : Dim T4 As New TANK_4 : T4.Visible = True
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5 : Dim T5 As New TANK_5 : T5.Visible = True
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6 : Dim T6 As New TANK_6 : T6.Visible = True
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7 : Dim T7 As New TANK_7 : T7.Visible = True
        ElseIf TANK_8.Name = TNAME Then
            CUSTOM = 8 : Dim T8 As New TANK_8 : T8.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Slot 17, following the same order as Label60_Click.
    ''' </summary>
    Sub Label68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label68.Click

        Dim tytul As Object
        Dim ind As Object
        tytul = Label68.Text
        ind = InStr(1, tytul, " ")
        TNAME1 = Microsoft.VisualBasic.Left(tytul, ind - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        lselect = 17
        DANE = System.IO.File.ReadAllLines(PATH)
        TNAME = DANE(17)

        If TANK_1.Name = TNAME Then
            CUSTOM = 1 : Dim T1 As New TANK_1 : T1.Visible = True
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2 : Dim T2 As New TANK_2 : T2.Visible = True
        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3 : Dim T3 As New TANK_3 : T3.Visible = True
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4 : Dim T4 As New TANK_4 : T4.Visible = True
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5 : Dim T5 As New TANK_5 : T5.Visible = True
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6 : Dim T6 As New TANK_6 : T6.Visible = True
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7 : Dim T7 As New TANK_7 : T7.Visible = True
        ElseIf TANK_8.Name = TNAME Then
            CUSTOM = 8 : Dim T8 As New TANK_8 : T8.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Slot 18, the last label; same order of steps as Label60_Click.
    ''' </summary>
    Sub Label72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label72.Click

        Dim tytul As Object
        Dim ind As Object
        tytul = Label72.Text
        ind = InStr(1, tytul, " ")
        TNAME1 = Microsoft.VisualBasic.Left(tytul, ind - 1)
        PATH = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        lselect = 18
        DANE = System.IO.File.ReadAllLines(PATH)
        ' Line index 17 again, so every slot file must share the same layout with the tank name on
        ' its eighteenth line.
        TNAME = DANE(17)

        If TANK_1.Name = TNAME Then
            CUSTOM = 1 : Dim T1 As New TANK_1 : T1.Visible = True
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2 : Dim T2 As New TANK_2 : T2.Visible = True
        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3 : Dim T3 As New TANK_3 : T3.Visible = True
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4 : Dim T4 As New TANK_4 : T4.Visible = True
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5 : Dim T5 As New TANK_5 : T5.Visible = True
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6 : Dim T6 As New TANK_6 : T6.Visible = True
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7 : Dim T7 As New TANK_7 : T7.Visible = True
        ElseIf TANK_8.Name = TNAME Then
            ' TANK_8 is the highest number these handlers can put into CUSTOM. A name matching no
            ' form still leaves lselect, TNAME1, PATH, DANE and TNAME updated from this click.
            CUSTOM = 8 : Dim T8 As New TANK_8 : T8.Visible = True
        End If
    End Sub
End Class
