''' <summary>
''' The refusals that the selectors' tasks rest on: a wrong selection, an empty list, and a running
''' simulator.
''' </summary>
Public Class BranchTests

    ''' <summary>
    ''' Each check goes through Message, which clicks the button and waits up to 15 seconds for the
    ''' message box that the click must open, so a button that refuses silently fails with a
    ''' TimeoutException.
    ''' </summary>
    <Theory>
    <InlineData("Form4")>
    <InlineData("Form5")>
    Public Sub NothingOrMoreThanOneSelectedIsRefusedWithAMessage(selector As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            For Each button In {"Button2", "Button3"}
                Assert.Equal("No Items Selected!", p.Message(f, button))
            Next
            For Each button In {"Button7", "Button8", "Button9"}
                Assert.Equal("An active dispatch has not been selected", p.Message(f, button))
            Next
            For Each button In {"Button11", "Button12", "Button13"}
                Assert.Equal("An inactive dispatch has not been selected", p.Message(f, button))
            Next
            ' Both sample folders list at least two inactive dispatches, so selecting the whole of
            ' ListBox1 gives the "more than 1" refusal.
            p.Select(f, "ListBox1", p.List(f, "ListBox1"))
            Assert.Equal("More than 1 inactive dispatch has been selected", p.Message(f, "Button11"))
            ' This moves every inactive dispatch into ListBox2, which gives the BWEP selector (one
            ' active dispatch at start) several active ones to select.
            p.Click(f, "Button2")
            p.Select(f, "ListBox2", p.List(f, "ListBox2"))
            Assert.Equal("More than 1 active dispatch has been selected", p.Message(f, "Button7"))
        End Using
    End Sub

    <Theory>
    <InlineData("Form4")>
    <InlineData("Form5")>
    Public Sub EmptyListIsRefusedWithAMessage(selector As String)
        Using p As New RunningProgram()
            Dim f = p.Open(selector)
            ' Activating all leaves ListBox1 empty, so the second activate-all and the random pick
            ' both refuse; inactivating all then leaves ListBox2 empty for the last check.
            p.Click(f, "Button1")
            Assert.Equal("No Inactive Dispatches!", p.Message(f, "Button1"))
            Assert.Equal("No Inactive Dispatches Available!", p.Message(f, "Button6"))
            p.Click(f, "Button4")
            Assert.Equal("No Active Dispatches!", p.Message(f, "Button4"))
        End Using
    End Sub

    <Theory>
    <InlineData("Form4", "fsx", "Please Close FSX/Prepar3D before running the VELVETIA Dispatch Selector")>
    <InlineData("Form4", "prepar3d", "Please Close Prepar3D before running the VELVETIA Dispatch Selector")>
    <InlineData("Form5", "fsx", "Please Close FSX/Prepar3D before running the VELVETIA Dispatch Selector")>
    <InlineData("Form5", "prepar3d", "Please Close Prepar3D before running the VELVETIA Dispatch Selector")>
    Public Sub SelectorRefusesToOpenWhileTheSimulatorRuns(selector As String, simulator As String, text As String)
        ' A renamed copy of sleep runs for 60 seconds as a process with the simulator's name while
        ' the chooser's button is clicked.
        Dim copy = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), simulator)
        Directory.CreateDirectory(Path.GetDirectoryName(copy))
        File.Copy("/bin/sleep", copy)
        Using running = Process.Start(copy, "60"), p As New RunningProgram()
            Try
                Assert.Equal(text, p.Message(p.Main, If(selector = "Form4", "Button1", "Button2")))
                ' The refusal must also end the program, so its thread finishes within 15 seconds.
                Assert.True(p.Thread.Join(15000))
            Finally
                ' The sleep process is killed even when an assertion fails, so it does not outlive
                ' the test.
                running.Kill()
            End Try
        End Using
    End Sub
End Class
