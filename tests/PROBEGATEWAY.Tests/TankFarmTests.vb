Imports System.Windows.Forms
Imports PROBE_GATEWAY

Public Class TankFarmTests
    Private Shared ReadOnly Property Folder As String
        Get
            ' The folder path is built from DataRoot read through Ui.Get, and ends with a slash so
            ' file names can be added directly.
            Return Ui.Get(Function() Ui.DataRoot) & "/um_PROBE/GatewayPC_NET/"
        End Get
    End Property

    ''' <summary>
    ''' Closes the tank windows and the farm and opens the farm again from the menu in one step, so it loads the data
    ''' folder afresh and no timer meets a farm that has not loaded.
    ''' </summary>
    Private Shared Sub OpenFarm()
        Ui.Do(Sub()
                  Forms.Form1.Show()
                  If Forms.tanks.Visible Then Forms.tanks.Button5.PerformClick()
                  ' The matching windows are copied into a list first, because closing a form
                  ' changes Application.OpenForms while it is being looped over.
                  For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(w) w.Name Like "TANK_*").ToList()
                      f.Close()
                  Next
                  Forms.CUSTOM_TANKS.Close()
                  Forms.Form1.CUSTOMTANKFarmToolStripMenuItem.PerformClick()
              End Sub)
    End Sub

    ''' <summary>The tank window last shown (view or build mode).</summary>
    Private Shared Function Shown() As Form
        ' Last throws if no visible TANK_* window exists, so every caller must have opened one
        ' beforehand.
        Return Application.OpenForms.Cast(Of Form)().Last(Function(w) w.Visible AndAlso w.Name Like "TANK_*")
    End Function

    Private Shared Function Field(w As Form, name As String) As Control
        ' The search includes nested containers, and indexing the first result throws if the name
        ' is not found.
        Return w.Controls.Find(name, True)(0)
    End Function

    <Fact>
    Public Sub FarmListsTheShippedTanks()
        OpenFarm()
        ' Each slot's name label has 47 spaces between the name and the ID, and these are
        ' collapsed to one. The material label's text is then added after a comma.
        Dim slots = Ui.Get(Function() Enumerable.Range(1, Forms.CUSTOM_TANKS.ListBox1.Items.Count).Select(Function(i) Forms.CUSTOM_TANKS.items(i).Controls(4).Text.Replace(Space(47), " ") & ", " & Forms.CUSTOM_TANKS.items(i).Controls(2).Text).ToArray())
        Assert.Equal({"Diesel ID=4, Material: DIESEL", "Water ID=5, Material: WATER", "Silo ID=6, Material: SAND"}, slots)
        Dim units = Ui.Get(Function() Module1.SIUNITS)
        Ui.Do(Sub() Forms.CUSTOM_TANKS.Button2.PerformClick())
        ' Button2 switches SIUNITS between 0 and 1, and the second click puts it back for later
        ' tests.
        Assert.Equal(1 - units, Ui.Get(Function() Module1.SIUNITS))
        Ui.Do(Sub() Forms.CUSTOM_TANKS.Button2.PerformClick())
    End Sub

    <Fact>
    Public Sub SlotLabelOpensItsTankInViewModeAndNextPreviousStep()
        OpenFarm()
        Ui.Do(Sub() Ui.Click(Forms.CUSTOM_TANKS.Label1))
        Dim view = Ui.Get(Function() CType(Shown(), TANK_1))
        Assert.Equal({"Diesel", "4", "0", "20", "10", "53"}, Ui.Get(Function() {view.T_NAME.Text, view.T_ID.Text, view.T_U.Text, view.T_H.Text, view.T_D.Text, view.T_DENSITY.Text}))
        ' View mode is checked by the data group being disabled and the save button (Button2)
        ' being hidden.
        Assert.False(Ui.Get(Function() view.GroupBox1.Enabled OrElse view.Button2.Visible))
        Ui.Do(Sub() view.Button5.PerformClick())
        ' Next goes from Diesel's TANK_1 window to Water, which uses the TANK_7 window, and hides
        ' the first window.
        Dim nextTank = Ui.Get(Function() CType(Shown(), TANK_7))
        Assert.Equal("Water", Ui.Get(Function() nextTank.T_NAME.Text))
        Assert.False(Ui.Get(Function() view.Visible))
        Ui.Do(Sub() nextTank.Button6.PerformClick())
        Assert.Equal("Diesel", Ui.Get(Function() CType(Shown(), TANK_1).T_NAME.Text))
        OpenFarm()
    End Sub

    <Fact>
    Public Sub NewTankOfEachShapeIsSavedAndShowsInTheFarm()
        ' The index file is saved first, so the Finally block can restore it whatever the loop
        ' leaves behind.
        Dim index = File.ReadAllLines(Folder & "TNK_IDX.txt")
        Dim shapes = {"TANK_1", "TANK_6", "TANK_7", "TANK_8"}
        Try
            ' The link runs, so each window's timer works out the tank its ID names from the boxes as they are.
            Ui.StartLink()
            OpenFarm()
            For n = 0 To 3
                ' The loop variable is copied, so each lambda captures its own shape number.
                Dim shape = n
                Ui.Do(Sub()
                          Forms.Form1.TANKDISPLAYToolStripMenuItem.PerformClick()
                          Dim buttons = {Forms.tanks.Button1, Forms.tanks.Button2, Forms.tanks.Button3, Forms.tanks.Button4}
                          buttons(shape).PerformClick()
                      End Sub)
                ' The height box emptied for retyping while the ID names a listed tank.
                Dim height = Ui.Get(Function() Field(Shown(), "T_H").Text)
                Ui.Do(Sub()
                          Field(Shown(), "T_ID").Text = "4"
                          Field(Shown(), "T_H").Text = ""
                      End Sub)
                Threading.Thread.Sleep(2500)
                ' Then the ID box retyped: text that is no number yet.
                Ui.Do(Sub() Field(Shown(), "T_ID").Text = "A")
                Threading.Thread.Sleep(1500)
                Ui.Seen.Clear()
                Ui.Do(Sub()
                          Dim w = Shown()
                          Field(w, "T_H").Text = height
                          Assert.Equal(shapes(shape), w.Name)
                          Field(w, "T_NAME").Text = "New" & shape
                          Field(w, "T_ID").Text = CStr(7 + shape)
                          CType(Field(w, "Button2"), Button).PerformClick()
                      End Sub, "OK")
                Assert.Contains(Ui.Seen, Function(s) s.Contains("Tank data added to custom data base"))
                ' The eighteenth line of each saved tank file holds the name of the window shape
                ' it was built in.
                Assert.Equal(shapes(shape), File.ReadAllLines(Folder & "New" & shape & ".txt")(17))
            Next
            ' Each save adds a line of the form "name  ID=n", with two spaces, after the shipped
            ' lines; the IDs run 7 to 10.
            Assert.Equal(index.Concat({"New0  ID=7", "New1  ID=8", "New2  ID=9", "New3  ID=10"}), File.ReadAllLines(Folder & "TNK_IDX.txt"))
            OpenFarm()
            ' With three shipped tanks and four new ones, index 6 is the seventh entry, New3.
            Assert.Equal("New3" & Space(47) & "ID=10", Ui.Get(Function() Forms.CUSTOM_TANKS.ListBox1.Items(6)))
        Finally
            File.WriteAllLines(Folder & "TNK_IDX.txt", index)
            For n = 0 To 3
                File.Delete(Folder & "New" & n & ".txt")
            Next
            ' Reopening the farm after the files are restored reloads the shipped list for later
            ' tests.
            OpenFarm()
        End Try
    End Sub

    <Fact>
    Public Sub SaveRefusesEmptyUsedAndSpacedNames()
        Dim index = File.ReadAllText(Folder & "TNK_IDX.txt")
        OpenFarm()
        Ui.Do(Sub()
                  Forms.Form1.TANKDISPLAYToolStripMenuItem.PerformClick()
                  Forms.tanks.Button1.PerformClick()
              End Sub)
        Dim build = Ui.Get(Function() CType(Shown(), TANK_1))
        ' "" and "My tank" give "Enter tank name", while "diesel" matches the shipped Diesel
        ' despite the different case. Assert.Single requires exactly one message for each attempt.
        For Each name In {"", "diesel", "My tank"}
            Ui.Seen.Clear()
            Ui.Do(Sub()
                      build.T_NAME.Text = name
                      build.Button2.PerformClick()
                  End Sub, "OK")
            Assert.Contains(If(name = "diesel", "already in use", "Enter tank name"), Assert.Single(Ui.Seen))
        Next
        Assert.True(Ui.Get(Function() build.Visible))
        ' The index file must be unchanged byte for byte, so the three refused saves wrote
        ' nothing.
        Assert.Equal(index, File.ReadAllText(Folder & "TNK_IDX.txt"))
        Assert.False(File.Exists(Folder & "My tank.txt"))
        OpenFarm()
    End Sub

    <Fact>
    Public Sub DeleteRemovesJustThatTank()
        Dim index = File.ReadAllLines(Folder & "TNK_IDX.txt")
        Dim water = File.ReadAllLines(Folder & "Water.txt")
        Try
            Ui.StartLink()
            Ui.Seen.Clear()
            ' DELETE of the tank in view while the link runs: the farm comes back with the new list, and the tank windows go on.
            Ui.Do(Sub()
                      ' Index 1 is Water, ID 5, and the wait below confirms the program has
                      ' switched to that sensor.
                      Forms.CUSTOM_TANKS.ListBox1.SelectedIndex = 1
                      Ui.Click(Forms.CUSTOM_TANKS.ListBox1)
                  End Sub)
            Assert.True(Ui.WaitFor(Function() Module1.SensorID = 5))
            Ui.Do(Sub() Forms.CUSTOM_TANKS.Button1.PerformClick(), "Water")
            Assert.Equal({"Diesel  ID=4", "Silo  ID=6"}, File.ReadAllLines(Folder & "TNK_IDX.txt"))
            Assert.False(File.Exists(Folder & "Water.txt"))
            Assert.True(File.Exists(Folder & "Diesel.txt") AndAlso File.Exists(Folder & "Silo.txt"))
            ' After the pause the farm must still be open with two tanks, and only the one message
            ' raised during the delete may have appeared.
            Threading.Thread.Sleep(3000)
            Assert.True(Ui.Get(Function() Forms.CUSTOM_TANKS.Visible))
            Assert.Equal(2, Ui.Get(Function() Forms.CUSTOM_TANKS.ListBox1.Items.Count))
            Assert.Single(Ui.Seen)
        Finally
            File.WriteAllLines(Folder & "TNK_IDX.txt", index)
            ' Both the index and Water.txt are written back, so later tests find the shipped farm.
            File.WriteAllLines(Folder & "Water.txt", water)
            OpenFarm()
        End Try
    End Sub

    <Fact>
    Public Sub DataLoggingWritesCsvOrTxtByTheFileFormat()
        OpenFarm()
        Dim log = Folder & "log/"
        ' Old Tanks_ files are deleted first, so the wait for Tanks_Last proves the current format
        ' produced it.
        For Each f In Directory.GetFiles(log, "Tanks_*")
            File.Delete(f)
        Next
        For Each kind In {"1", "0"}
            Dim ext = If(kind = "1", ".csv", ".txt")
            Ui.Do(Sub() Forms.Form1.DataLoggingFileFormatToolStripMenuItem.PerformClick(), kind)
            ' "0.05" starts logging at that interval and "0" stops it, so Tanks_H is read while
            ' nothing is writing to it.
            Ui.Do(Sub() Forms.CUSTOM_TANKS.Button6.PerformClick(), "0.05")
            Assert.True(Ui.WaitFor(Function() File.Exists(log & "Tanks_Last" & ext), 10))
            Ui.Do(Sub() Forms.CUSTOM_TANKS.Button6.PerformClick(), "0")
            Dim history = Ui.Get(Function() File.ReadAllLines(log & "Tanks_H" & ext))
            ' Only the CSV history starts with an apostrophe; its sixteenth line names the Silo
            ' tank.
            Assert.Equal(kind = "1", history(0).StartsWith("'"))
            Assert.Equal("Tank Name = Silo", history(15))
        Next
    End Sub
    <Fact>
    Public Sub SelectedTanksSlotFollowsTheProbe()
        Ui.StartLink()
        ' The farm's list picks the probe: Diesel, ID 4, in slot 1.
        Ui.Do(Sub()
                  Forms.CUSTOM_TANKS.ListBox1.SelectedIndex = 0
                  Ui.Click(Forms.CUSTOM_TANKS.ListBox1)
              End Sub)
        ' The bar follows the probe at once; the level text once Diesel's own window has worked it out.
        Assert.True(Ui.WaitFor(Function() Module1.SelSID0 = 4 AndAlso Forms.CUSTOM_TANKS.tbar(1).Level > 0 AndAlso Forms.CUSTOM_TANKS.items(1).Controls(3).Text.Any(AddressOf Char.IsDigit), 20))
        Dim level = Ui.Get(Function() Forms.CUSTOM_TANKS.items(1).Controls(3).Text)
        Assert.True(Ui.Get(Function() Forms.CUSTOM_TANKS.items(1).Controls(1).Text).Any(AddressOf Char.IsDigit))
        ' A later change in the level text shows that the slot keeps following the live probe.
        Assert.True(Ui.WaitFor(Function() Forms.CUSTOM_TANKS.items(1).Controls(3).Text <> level, 20))
        ' A new silo on probe 6 (slot 3), its sizes in feet and the farm in metres, the link stopped at a level: with the
        ' cone half as high as that level, the volume is the whole cone and the part above it, all in metres.
        Dim units = Ui.Get(Function() Module1.SIUNITS)
        Ui.Choose("6")
        Ui.Do(Sub()
                  ' The farm is switched to metres if it was in feet; the Finally block switches
                  ' it back.
                  If units = 0 Then Forms.CUSTOM_TANKS.Button2.PerformClick()
                  Forms.Form1.TANKDISPLAYToolStripMenuItem.PerformClick()
                  Forms.tanks.Button4.PerformClick()
                  ' Each entry is "box=value" and is split at "=". T_U=0 gives feet, a 10 by 10 ft
                  ' base and a 1 ft cone to start with.
                  For Each box In {"T_ID=6", "T_U=0", "T_H=20", "T_H_2=1", "T_D=10", "T_W=10", "T_DENSITY=100"}
                      Field(Shown(), box.Split("="c)(0)).Text = box.Split("="c)(1)
                  Next
              End Sub)
        Try
            Dim slot = Function() Forms.CUSTOM_TANKS.items(3).Controls(3).Text
            ' The slot text's second word is the level, and it must pass 0.3 m before the link is
            ' stopped.
            Assert.True(Ui.WaitFor(Function() slot().EndsWith(" meter") AndAlso CSng(slot().Split(" "c)(1)) > 0.3, 120))
            Ui.Do(Sub() Forms.Form1.ToolStripButton5.PerformClick())
            Threading.Thread.Sleep(2500)
            Dim siloLevel = Ui.Get(Function() CSng(slot().Split(" "c)(1)))
            Dim coneHeight = siloLevel / 2
            ' The cone height is converted from metres to feet, because the window's sizes are in
            ' feet.
            Ui.Do(Sub() Field(Shown(), "T_H_2").Text = (coneHeight / 0.3048).ToString())
            Threading.Thread.Sleep(2500)
            Dim side = 10 * 0.3048
            ' Example: a 2 m level gives a 1 m cone, and 3.048² * (1/3 + 2 − 1) * 1000 ≈ 12386,
            ' with 1% allowed either way.
            Dim volume = 1000 * side * side * (coneHeight / 3 + siloLevel - coneHeight)
            Assert.InRange(Ui.Get(Function() CSng(Field(Shown(), "VMETER").Text.Split(" "c)(0))), 0.99 * volume, 1.01 * volume)
        Finally
            Ui.Do(Sub()
                      Shown().Close()
                      If units = 0 Then Forms.CUSTOM_TANKS.Button2.PerformClick()
                  End Sub)
            ' The link was stopped above, so it is started again for later tests.
            Ui.StartLink()
        End Try
    End Sub
End Class
