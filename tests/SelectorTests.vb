''' <summary>
''' One test for each task of the Medical (Form4) and BWEP (Form5) selectors, opened from Form1 as the
''' program does, on the sample add-on folder: Medical E101H and E104B active, E102B, E103H and
''' E105H inactive; BWEP P201E active, P202M, P203S and P204E inactive.
''' </summary>
Public Class SelectorTests

    ''' <summary>
    ''' Splits a space-separated id list and orders it, so "E105H E102B" becomes {"E102B", "E105H"}
    ''' and matches a list box in any order.
    ''' </summary>
    Private Shared Function Sorted(ids As String) As String()
        Return ids.Split(" "c).OrderBy(Function(id) id).ToArray()
    End Function

    ''' <summary>
    ''' The map is compared by pixel size, since the picture on show is a different object from the
    ''' file on disk and the sample's maps are told apart by size.
    ''' </summary>
    <Theory>
    <InlineData("Form4", "E102B E103H E105H", "E101H E104B", "medfackmz_large.jpg")>
    <InlineData("Form5", "P202M P203S P204E", "P201E", "bwep_pipeline_sections_map_progress.jpg")>
    Public Sub StartShowsForm1WhoseButtonOpensTheSelectorWithItsDispatches(selector As String, inactive As String, active As String, map As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            Assert.True(p.Ui(Function() f.Visible AndAlso Not p.Main.Visible))
            Assert.Equal(Sorted(inactive), p.List(f, "ListBox1").OrderBy(Function(id) id))
            Assert.Equal(Sorted(active), p.List(f, "ListBox2").OrderBy(Function(id) id))
            Assert.Equal(p.SizeOf(map), p.Picture(f))
        End Using
    End Sub

    ''' <summary>
    ''' ListBox2 is compared unsorted, so the moved ids must land in order: E102B and E105H join
    ''' E101H and E104B as E101H E102B E104B E105H.
    ''' </summary>
    <Theory>
    <InlineData("Form4", "E102B E105H", "E101H E102B E104B E105H", "E103H")>
    <InlineData("Form5", "P202M P204E", "P201E P202M P204E", "P203S")>
    Public Sub ActivateSelectedRenamesEveryFileOfEachIdAndMovesItSorted(selector As String, picked As String, active As String, left As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            p.Select(f, "ListBox1", picked.Split(" "c))
            p.Click(f, "Button2")
            Assert.Equal(active.Split(" "c), p.List(f, "ListBox2"))
            Assert.Equal({left}, p.List(f, "ListBox1"))
            For Each id In picked.Split(" "c)
                Assert.Empty(p.Disk(id & "*.off"))
                ' In the sample folder each dispatch has two scenery files, and after activation
                ' both lose the .off suffix.
                Assert.Equal(2, p.Disk(id & "_*.bgl").Length)
            Next
            ' The unpicked dispatch keeps both files inactive.
            Assert.Equal(2, p.Disk(left & "_*.bgl.off").Length)
        End Using
    End Sub

    <Theory>
    <InlineData("Form4", "E101H E102B E103H E104B E105H")>
    <InlineData("Form5", "P201E P202M P203S P204E")>
    Public Sub ActivateAllRenamesEveryInactiveFile(selector As String, all As String)
        Using p As New RunningProgram()
            ' The renames reach only the current folder, so a dispatch in a subfolder is not listed.
            Directory.CreateDirectory(Path.Combine(p.Folder, "sub"))
            ' all(0) is the selector's first letter, E or P, so the subfolder file is named like
            ' one of its dispatches, for example "E999X_scenery.bgl.off"; it exists before the
            ' selector opens and must not be listed.
            File.Create(Path.Combine(p.Folder, "sub", all(0) & "999X_scenery.bgl.off")).Dispose()
            Dim f = p.Open(selector)
            p.Click(f, "Button1")
            Assert.Equal(all.Split(" "c), p.List(f, "ListBox2"))
            Assert.Empty(p.List(f, "ListBox1"))
            ' Disk looks only at the top folder, so the subfolder file does not count here.
            Assert.Empty(p.Disk(all(0) & "*.off"))
        End Using
    End Sub

    <Theory>
    <InlineData("Form4", "E104B", "E102B E103H E104B E105H")>
    <InlineData("Form5", "P201E", "P201E P202M P203S P204E")>
    Public Sub InactivateSelectedAddsOffToEveryFileOfTheId(selector As String, picked As String, inactive As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            ' A single id is passed to the ParamArray of Select.
            p.Select(f, "ListBox2", picked)
            p.Click(f, "Button3")
            Assert.Equal(inactive.Split(" "c), p.List(f, "ListBox1"))
            Assert.DoesNotContain(picked, p.List(f, "ListBox2"))
            Assert.Equal(2, p.Disk(picked & "_*.bgl.off").Length)
            Assert.Empty(p.Disk(picked & "_*.bgl"))
        End Using
    End Sub

    <Theory>
    <InlineData("Form4", "E101H E102B E103H E104B E105H")>
    <InlineData("Form5", "P201E P202M P203S P204E")>
    Public Sub InactivateAllAddsOffToEveryActiveFile(selector As String, all As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            p.Click(f, "Button4")
            Assert.Equal(all.Split(" "c), p.List(f, "ListBox1"))
            Assert.Empty(p.List(f, "ListBox2"))
            ' No file with the selector's letter and an active .bgl name remains in the folder.
            Assert.Empty(p.Disk(all(0) & "*.bgl"))
        End Using
    End Sub

    <Theory>
    <InlineData("Form4")>
    <InlineData("Form5")>
    Public Sub RandomDispatchSelectsExactlyOneInactiveAfterClearingEarlierPicks(selector As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            Dim inactive = p.List(f, "ListBox1")
            ' Every inactive dispatch is selected first, so exactly one selection afterwards shows
            ' that the random pick cleared the earlier ones.
            p.Select(f, "ListBox1", inactive)
            p.Click(f, "Button6")
            Assert.Equal(1, p.Ui(Function() CType(f.Controls("ListBox1"), ListBox).SelectedItems.Count))
        End Using
    End Sub

    ''' <summary>
    ''' The Medical selector names the destination facility in Label6, while the BWEP selector
    ''' leaves the label empty for both active and inactive maps.
    ''' </summary>
    <Theory>
    <InlineData("Form4", "E101H", "E102B", "Destination Medical Facility:    KMZH", "Destination Medical Facility:    RBHC")>
    <InlineData("Form5", "P201E", "P202M", "", "")>
    Public Sub DispatchMapShowsInTheWindowWithItsFacilityAndTheClickOpensNothing(selector As String, active As String, inactive As String, activeLabel As String, inactiveLabel As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            p.Select(f, "ListBox2", active)
            p.Click(f, "Button7")
            ' The dispatch's own map, ID_map.jpg, replaces the overview, as its size shows.
            Assert.Equal(p.SizeOf(active & "_map.jpg"), p.Picture(f))
            Assert.Equal(activeLabel, p.Ui(Function() f.Controls("Label6").Text))
            p.Select(f, "ListBox1", inactive)
            p.Click(f, "Button11")
            Assert.Equal(p.SizeOf(inactive & "_map.jpg"), p.Picture(f))
            Assert.Equal(inactiveLabel, p.Ui(Function() f.Controls("Label6").Text))
            ' Opening the overview map would throw here, as every shell open does under Debian's Mono.
            p.Raise(f.Controls("PictureBox1"), "OnClick", EventArgs.Empty)
        End Using
    End Sub

    <Theory>
    <InlineData("Form4", "E101H", "medfackmz_large.jpg")>
    <InlineData("Form5", "P201E", "bwep_pipeline_sections_map_progress.jpg")>
    Public Sub OverviewMapComesBackAndItsClickOpensItAgain(selector As String, active As String, map As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            p.Select(f, "ListBox2", active)
            p.Click(f, "Button7")
            ' Button10 brings the overview map back and empties the facility label; only then does
            ' a click on the picture try to open a file.
            p.Click(f, "Button10")
            Assert.Equal(p.SizeOf(map), p.Picture(f))
            Assert.Equal("", p.Ui(Function() f.Controls("Label6").Text))
            ' Debian's Mono fails every shell open (see README), so the attempt shows as its Win32Exception.
            Dim opening = Record.Exception(Sub() p.Raise(f.Controls("PictureBox1"), "OnClick", EventArgs.Empty))
            ' GetBaseException unwraps the reflection wrapper around the handler's exception; with
            ' no exception, ?. gives Nothing, and the type check fails instead of throwing.
            Assert.IsType(Of ComponentModel.Win32Exception)(opening?.GetBaseException())
        End Using
    End Sub

    <Theory>
    <InlineData("Form4")>
    <InlineData("Form5")>
    Public Sub UsageTipsCheckBoxTurnsTheTooltipsOnAndOff(selector As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            ' ToolTip1 is not public on the form, so it is read by reflection; its Active state is
            ' read on the program's thread through Ui.
            Dim tips = CType(f.GetType().GetProperty("ToolTip1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), ToolTip)
            Dim box = CType(f.Controls("CheckBox1"), CheckBox)
            Assert.False(p.Ui(Function() tips.Active))
            ' Tooltips start off, and the check box's Checked value turns them on and off in both
            ' directions.
            p.Ui(Sub() box.Checked = True)
            Assert.True(p.Ui(Function() tips.Active))
            p.Ui(Sub() box.Checked = False)
            Assert.False(p.Ui(Function() tips.Active))
        End Using
    End Sub

    <Theory>
    <InlineData("Form4")>
    <InlineData("Form5")>
    Public Sub PressRightOfTheIdsClearsThatListsSelection(selector As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            For Each name In {"ListBox1", "ListBox2"}
                Dim box = CType(f.Controls(name), ListBox)
                p.Select(f, name, p.List(f, name))
                ' A left press at x=60, y=5 lands on the first row, to the right of its id; it
                ' must clear every selection in that list.
                p.Raise(box, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 60, 5, 0))
                Assert.Equal(0, p.Ui(Function() box.SelectedItems.Count))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The change-class button is Button15 on Form4 and Button14 on Form5.
    ''' </summary>
    <Theory>
    <InlineData("Form4", "Button15")>
    <InlineData("Form5", "Button14")>
    Public Sub ChangeClassShowsForm1AgainAndClosingTheSelectorEndsTheProgram(selector As String, change As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            p.Click(f, change)
            Assert.True(p.Ui(Function() p.Main.Visible AndAlso Not f.Visible))
            ' Form1 shows the same selector instance again, not a new one, so the hidden form is
            ' reused.
            Assert.Same(f, p.Open(selector))
            p.Ui(Sub() f.Close())
            ' Closing the selector must end the program, so its thread finishes within 15 seconds.
            Assert.True(p.Thread.Join(15000))
        End Using
    End Sub
End Class
