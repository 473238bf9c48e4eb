' Hosts an MDI window that lays out four child editors (code, memory, input and output) and drives
' a stepping interpreter over them. OpenProject rebuilds each child form and creates a fresh
' interpreter. The interpreter is wired to the code, input and output text boxes and to one memory
' array shared with the memory view, so OpenProject must run before any toolbar handler touches
' Interpreter. Toolbar handlers call Interpreter.Run with different arguments to play, step
' forward or step back. The interpreter's location events move the highlight in the code and
' memory views.
Imports System.Text
Imports System.IO

Public Class frmMain

    Dim Code As frmCode
    Dim OutputForm As frmCode
    Dim InputForm As frmCode
    Dim Memory As frmMemory
    ''' <summary>
    ''' ReDim aMemory(1024) gives 1025 cells, indices 0 through 1024, and the same array is handed
    ''' to both the memory view and the interpreter.
    ''' </summary>
    Dim aMemory() As Integer
    Public WithEvents Interpreter As Interpreter

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        OpenProject("")

    End Sub

    Public Sub OpenProject(ByVal sFile As String)

        Dim sContent As String = ""
        Dim Utf8 As New UTF8Encoding

        ' A new array each time means a reopened or cleared project starts with zeroed memory.
        ReDim aMemory(1024)

        ''If File Exists Then load it
        If System.IO.File.Exists(sFile) Then
            ' A missing or empty path leaves sContent empty, which is how the startup call with ""
            ' opens a blank editor.
            sContent = Utf8.GetString(File.ReadAllBytes(sFile))
        End If

        ''Code-Editor
        ShowForm(Code, New frmCode, "Code editor").txtCode.Text = sContent

        ''Memory-Editor
        ShowForm(Memory, New frmMemory, "Memory").Memory = aMemory

        ''Output-Editor
        ShowForm(OutputForm, New frmCode, "Output").txtCode.Enabled = False

        ''Input-Editor
        ShowForm(InputForm, New frmCode, "Input")

        ' Layout reads the sizes of all four child forms, so it can only run after they have been
        ' created.
        cmdResize_Click(Me, New System.EventArgs)

        Interpreter = New Interpreter
        Interpreter.CommandIndex = 0
        Interpreter.MemoryIndex = 0
        Interpreter.Commands = Code.txtCode
        Interpreter.OutputBox = OutputForm.txtCode
        Interpreter.InputBox = InputForm.txtCode
        Interpreter.Memory = aMemory

    End Sub

    ''' <summary>
    ''' Closes the form currently held in the ByRef variable, stores newForm in that same variable,
    ''' and makes it an MDI child of this window. It returns the form so callers can set one
    ''' property in the same expression.
    ''' </summary>
    Public Function ShowForm(ByRef codeForm As Object, ByVal newForm As Object, ByVal Caption As String) As Object
        If Not codeForm Is Nothing Then
            codeForm.close()
        End If
        codeForm = newForm
        codeForm.Text = Caption
        codeForm.MdiParent = Me
        codeForm.Show()

        Return codeForm
    End Function

    ''' <summary>
    ''' Selects the single character at the command index, and a negative index clears the selection
    ''' instead.
    ''' </summary>
    Private Sub Interpreter_CommandLocationChanged() Handles Interpreter.CommandLocationChanged
        If Interpreter.CommandIndex < 0 Then
            Code.txtCode.Select(0, 0)
        Else
            Code.txtCode.Select(Interpreter.CommandIndex, 1)
        End If
        lblCommandIndex.Text = "Command: " & Interpreter.CommandIndex
    End Sub

    Private Sub Interpreter_MemoryLocationChanged() Handles Interpreter.MemoryLocationChanged

        Try
            ' An index outside the list throws, and the handler then stops the run and resets
            ' instead of continuing past memory.
            Memory.lstMemory.Items(Interpreter.MemoryIndex).Selected = True
            Memory.lstMemory.RedrawItems(Interpreter.MemoryIndex, Interpreter.MemoryIndex, False)
            lblMemoryIndex.Text = "Memory: " & Interpreter.MemoryIndex
        Catch ex As Exception
            MessageBox.Show("Out of memory bounds.", "Error")
            Interpreter.Break()
            cmdReset_Click(Me, Nothing)
        End Try

    End Sub

    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlay.Click

        Code.Select()
        Interpreter.Run(10, -1, 1)

    End Sub

    Private Sub cmdForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForward.Click

        ' A negative index is clamped so a single step starts at the first command.
        If Interpreter.CommandIndex < 0 Then
            Interpreter.CommandIndex = 0
        End If
        Interpreter.Run(0, 1, 1)

    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click

        Interpreter.Break()

    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click

        OpenProject("")

    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click

        ''Reset
        Interpreter.MemoryIndex = 0
        Interpreter.CommandIndex = 0
        Interpreter.InputIndex = 0
        ReDim aMemory(1024)
        ' The new array must reach both the view and the interpreter, or they would stop sharing
        ' one buffer.
        Memory.Memory = aMemory
        Interpreter.Memory = aMemory
        ' These handlers are called directly to refresh highlights and labels at index 0.
        Interpreter_CommandLocationChanged()
        Interpreter_MemoryLocationChanged()
        Memory.lstMemory.Invalidate()

    End Sub

    Private Sub cmdResize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResize.Click
        Code.Left = 0
        Code.Top = 0
        OutputForm.Left = 0
        OutputForm.Height = 120
        InputForm.Left = 0
        InputForm.Height = 120
        ' For example, a client width of 800 and a memory width of 200 give 800-200-5 = 595 for
        ' the code, input and output widths.
        OutputForm.Width = Me.ClientSize.Width - Memory.Width - 5
        InputForm.Width = OutputForm.Width
        Code.Width = OutputForm.Width
        ' For example, a client height of 600, a 22 status bar and a 28 toolbar give
        ' 600-120-120-22-28-5 = 305, so input sits at 305 and output at 425.
        Code.Height = Me.ClientSize.Height - OutputForm.Height - InputForm.Height - statusBar.Height - toolBar.Height - 5
        InputForm.Top = Code.Height
        OutputForm.Top = InputForm.Top + InputForm.Height
        Memory.Top = 0
        Memory.Height = Me.ClientSize.Height - statusBar.Height - toolBar.Height - 5
        Memory.Left = Code.Width
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click

        If openFile.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Not openFile.FileName.Length = 0 Then
            OpenProject(openFile.FileName)
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        If saveFile.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Not saveFile.FileName.Length = 0 Then
            ' Only the code text is saved, not memory or input.
            File.WriteAllText(saveFile.FileName, Code.txtCode.Text)
        End If

    End Sub

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        ' Back steps only when the index is above 0.
        If Interpreter.CommandIndex > 0 Then
            Interpreter.Run(0, 1, -1)
        End If
    End Sub
End Class
