<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives frmMain as a user would: text typed into the child windows, toolbar buttons clicked.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own main window, shown in the constructor and closed in Dispose; test
    ''' parallelization is switched off for the assembly, so two tests never drive forms at the same
    ''' time.
    ''' </summary>
    Private ReadOnly main As New Brainfuck.frmMain

    Public Sub New()
        ' Showing the form first creates the MDI child windows that every lookup below expects to
        ' find.
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
    End Sub

    Private Function Child(ByVal caption As String) As Form
        ' Windows are found by their caption text, and First throws if none matches, so renaming a
        ' window's caption breaks every test that uses it.
        Return main.MdiChildren.First(Function(f) f.Text = caption)
    End Function

    Private Function Box(ByVal caption As String) As TextBox
        ' The code, input and output windows each hold a text box named txtCode, and this lookup
        ' relies on that shared name.
        Return CType(Child(caption).Controls("txtCode"), TextBox)
    End Function

    Private Function Memory() As Brainfuck.frmMemory
        Return CType(Child("Memory"), Brainfuck.frmMemory)
    End Function

    Private Function List() As ListView
        Return CType(Memory().Controls("lstMemory"), ListView)
    End Function

    Private Sub Click(ByVal button As String)
        ' The toolbar item is found by its Name and clicked in code, so its Click handler runs
        ' just as for a user.
        CType(main.Controls("toolBar"), ToolStrip).Items(button).PerformClick()
    End Sub

    Private Function Status(ByVal label As String) As String
        Return CType(main.Controls("statusBar"), StatusStrip).Items(label).Text
    End Function

    ''' <summary>
    ''' Answers every modal form (message box or file dialog) while the timer lives.
    ''' </summary>
    Private Function Answer(ByVal act As Action(Of Form)) As Timer
        ' The timer keeps ticking while a modal dialog runs its own message loop, so act can
        ' answer the dialog that would otherwise block the click; callers wrap the timer in Using
        ' so it stops once the action is done.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal)
                               If f IsNot Nothing Then act(f)
                           End Sub
        t.Start()
        Return t
    End Function

    Private Function FileDialog(ByVal fileName As String) As Timer
        Return Answer(Sub(f)
                          ' The file name goes into the editable drop-down box, then whichever of
                          ' the Open or Save buttons exists is clicked.
                          f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                          f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                      End Sub)
    End Function

    <Fact>
    Public Sub Start()
        Assert.Equal(New String() {"Code editor", "Memory", "Output", "Input"}, main.MdiChildren.Select(Function(f) f.Text))
        ' A size of 1025 matches a memory array of Integer(1024), with cells 0 through 1024.
        Assert.Equal(1025, List().VirtualListSize)
    End Sub

    <Fact>
    Public Sub PlayRunsLoopsAndSkipsZeroLoop()
        ' "[-]" is skipped because cell 0 is already 0; then 6 passes add 8 each, so cell 1
        ' becomes 48, and "+" makes it 49, which prints as "1".
        Box("Code editor").Text = "[-]++++++[>++++++++<-]>+."
        Click("cmdPlay")
        Assert.Equal("1", Box("Output").Text)
        Assert.Equal(New Integer() {0, 49}, CType(Memory().Memory, Integer()).Take(2))
        Assert.Equal("49", List().Items(1).SubItems(1).Text)
        Click("cmdReset")
        ' Cell 2 gets 2 × 3 × 8 = 48 plus 1, giving 49; the unmatched "[" at the end raises a
        ' dialog that is closed. Reset leaves the earlier output in place, so the output reads
        ' "11".
        Box("Code editor").Text = "++[>+++[>++++++++<-]<-]>>+.>["
        Using Answer(Sub(f) f.Close())
            Click("cmdPlay")
        End Using
        Assert.Equal("11", Box("Output").Text)
        Assert.Equal(49, Memory().Memory(2))
    End Sub

    <Fact>
    Public Sub StopEndsRunAfterCurrentStep()
        Box("Code editor").Text = New String("+"c, 20)
        Dim steps = 0
        ' The third location change clicks Stop from inside the event, so exactly three of the
        ' twenty "+" commands should have run.
        AddHandler main.Interpreter.CommandLocationChanged, Sub()
                                                                steps += 1
                                                                If steps = 3 Then Click("cmdStop")
                                                            End Sub
        Click("cmdPlay")
        Assert.Equal(3, main.Interpreter.CommandIndex)
        Assert.Equal(3, Memory().Memory(0))
    End Sub

    <Fact>
    Public Sub ForwardRunsOneCommandAndFollowsIt()
        ' One Forward runs only ">", and the memory list selection moves to row 1 with it.
        Box("Code editor").Text = ">+"
        Click("cmdForward")
        Assert.Equal("Command: 1", Status("lblCommandIndex"))
        Assert.Equal("Memory: 1", Status("lblMemoryIndex"))
        Assert.Equal(1, List().SelectedIndices(0))
        Assert.Equal(0, Memory().Memory(1))
    End Sub

    <Fact>
    Public Sub BackUndoesOneCommandAndStopsAtStart()
        ' Two steps print chr(1). Back then removes that output but keeps the 1 from "+"; further
        ' Backs go past the start and stay at command 0.
        Box("Code editor").Text = "+."
        Click("cmdForward")
        Click("cmdForward")
        Assert.Equal(1, Box("Output").TextLength)
        Click("cmdBack")
        Assert.Equal("", Box("Output").Text)
        Assert.Equal(1, Memory().Memory(0))
        Click("cmdBack")
        Click("cmdBack")
        Assert.Equal(0, main.Interpreter.CommandIndex)
        Assert.Equal(0, Memory().Memory(0))
    End Sub

    <Fact>
    Public Sub InputIsReadAndResetStartsItAgain()
        Box("Input").Text = "AB"
        ' After "A" and "B" are read, the last "," finds no input left and sets cell 2 from 1 to
        ' 0.
        Box("Code editor").Text = ",.>,.>+,"
        Click("cmdPlay")
        Assert.Equal("AB", Box("Output").Text)
        Assert.Equal(0, Memory().Memory(2))
        Click("cmdReset")
        Assert.Equal("Command: 0", Status("lblCommandIndex"))
        Assert.Equal("Memory: 0", Status("lblMemoryIndex"))
        Assert.Equal(New Integer(1024) {}, main.Interpreter.Memory)
        ' Reset zeroes the same array the memory window shows rather than replacing it, and it
        ' rewinds the input so the second run reads "AB" again.
        Assert.Same(main.Interpreter.Memory, Memory().Memory)
        Click("cmdPlay")
        Assert.Equal("ABAB", Box("Output").Text)
    End Sub

    <Fact>
    Public Sub ClearEmptiesWindowsAndMemory()
        Box("Input").Text = "x"
        Box("Code editor").Text = ",."
        Click("cmdPlay")
        Click("cmdClear")
        Assert.Equal({"", "", ""}, {Box("Code editor").Text, Box("Input").Text, Box("Output").Text})
        Assert.Equal(New Integer(1024) {}, Memory().Memory)
    End Sub

    <Fact>
    Public Sub SaveAndOpenKeepTheCode()
        Dim bfcFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".bfc")
        ' The "ä" checks that a non-ASCII character survives the save and open round trip.
        Box("Code editor").Text = "+ä."
        ' Closing the dialog cancels Open, so the editor keeps its text.
        Using Answer(Sub(f) f.Close())
            Click("cmdOpen")
        End Using
        Assert.Equal("+ä.", Box("Code editor").Text)
        Using FileDialog(bfcFile)
            Click("cmdSave")
        End Using
        Assert.Equal("+ä.", File.ReadAllText(bfcFile))
        Click("cmdPlay")
        ' Opening a file also clears the output and memory left by the previous run.
        Using FileDialog(bfcFile)
            Click("cmdOpen")
        End Using
        Assert.Equal("+ä.", Box("Code editor").Text)
        Assert.Equal("", Box("Output").Text)
        Assert.Equal(0, Memory().Memory(0))
        Box("Code editor").Text = "+"
        ' Cancelling both dialogs must leave the editor and the saved file unchanged.
        Using Answer(Sub(f) f.Close())
            Click("cmdOpen")
            Click("cmdSave")
        End Using
        Assert.Equal("+", Box("Code editor").Text)
        Assert.Equal("+ä.", File.ReadAllText(bfcFile))
        File.Delete(bfcFile)
    End Sub

    <Fact>
    Public Sub ResizeLaysOutChildrenAfterClear()
        Click("cmdClear")
        main.Size = New Drawing.Size(900, 700)
        Click("cmdResize")
        Dim code = Child("Code editor"), input = Child("Input"), output = Child("Output"), mem = Memory()
        ' The usable height is the client height minus the status bar, the toolbar and a 5-pixel
        ' margin; the left windows stack down to it and the memory window fills the space to their
        ' right.
        Dim bottom = main.ClientSize.Height - main.Controls("statusBar").Height - main.Controls("toolBar").Height - 5
        Assert.Equal(New Drawing.Point(0, 0), code.Location)
        Assert.Equal(New Drawing.Point(0, code.Bottom), input.Location)
        Assert.Equal(New Drawing.Point(0, input.Bottom), output.Location)
        Assert.Equal(bottom, output.Bottom)
        Assert.Equal(New Drawing.Rectangle(code.Width, 0, mem.Width, bottom), mem.Bounds)
        Assert.Equal(main.ClientSize.Width - 5, mem.Right)
    End Sub

    <Fact>
    Public Sub OutOfMemoryBoundsReportsOnceAndResets()
        ' "<" from cell 0 leaves memory. A second dialog would mean the error repeats, so the
        ' interpreter is broken off to end the run.
        Box("Code editor").Text = "+<."
        Dim captions As New List(Of String)
        Using Answer(Sub(f)
                         captions.Add(f.Text)
                         If captions.Count > 1 Then main.Interpreter.Break()
                         f.Close()
                     End Sub)
            Click("cmdPlay")
        End Using
        Assert.Equal({"Error"}, captions)
        Assert.Equal(0, main.Interpreter.MemoryIndex)
        Assert.Equal(0, Memory().Memory(0))
        Assert.Equal("", Box("Output").Text)
    End Sub
End Class
