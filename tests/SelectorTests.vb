''' <summary>
''' The Medical (Form4) and BWEP (Form5) selectors, opened from Form1 as the
''' program does, on the sample add-on folder: Medical E101H and E104B active, E102B, E103H and
''' E105H inactive; BWEP P201E active, P202M, P203S and P204E inactive.
''' </summary>
Public Class SelectorTests

    Private Shared Function Sorted(ids As String) As String()
        Return ids.Split(" "c).OrderBy(Function(id) id).ToArray()
    End Function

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
End Class
