''' <summary>
''' Runs a Brainfuck program from Commands one character per step against Memory, forward or in
''' reverse. Run moves CommandIndex and passes each character to ExecuteCommand, which uses
''' FindIndex for bracket jumps. A negative Direction undoes pointer moves, cell changes and output.
''' Commands, Memory, InputBox and OutputBox must be set before Run.
''' </summary>
Public Class Interpreter
    'Manages execution of Brainfuck program
    Public Commands As TextBox
    Public Memory As Array 'Memory manager
    Public CommandIndex As Integer 'Execution point
    Public MemoryIndex As Integer 'Current memory block
    Public InputIndex As Integer
    Public InputBox As TextBox
    Public OutputBox As TextBox
    Private bStop As Boolean
    Public Event CommandLocationChanged() 'Slow communication - Not good with high speed
    Public Event MemoryLocationChanged()

    ''' <summary>
    ''' Interval is the pause in milliseconds after each step, Lenght is the number of steps to run
    ''' with -1 meaning no limit, and Direction is 1 for forward or -1 for backward.
    ''' </summary>
    Public Sub Run(Optional ByVal Interval As Integer = 10, Optional ByVal Lenght As Integer = -1, Optional ByVal Direction As Integer = 1)
        bStop = False
        While Not (bStop Or Lenght = 0 Or (CommandIndex >= Commands.TextLength And Direction > 0) Or (CommandIndex <= 0 And Direction < 0)) 'Executes commands until end or Stop
            ' Going backward, the index drops before executing, so the step undoes the character
            ' just behind it; going forward, it advances afterwards, so CommandIndex always names
            ' the next character to run.
            If Direction < 0 Then
                CommandIndex += Direction
            End If
            ExecuteCommand(Commands.Text.Substring(CommandIndex, 1), Direction)
            If Direction > 0 Then
                CommandIndex += Direction
            End If
            RaiseEvent CommandLocationChanged()
            If Lenght > -1 Then
                Lenght -= 1
            End If
            Threading.Thread.Sleep(Interval)
            ' Handles queued window messages between steps, which keeps the interface responsive
            ' and lets a Break call from an event handler set bStop on this thread.
            Application.DoEvents()
        End While
    End Sub

    Public Sub ExecuteCommand(ByVal sCommand As String, ByVal Direction As Integer) 'Executes one command
        Dim cInput As Integer
        Select Case sCommand
            Case ">"
                MemoryIndex += Direction
            Case "<"
                MemoryIndex -= Direction
            Case "+"
                Memory.SetValue(Memory.GetValue(MemoryIndex) + Direction, MemoryIndex)
            Case "-"
                Memory.SetValue(Memory.GetValue(MemoryIndex) - Direction, MemoryIndex)
            Case "."
                If Direction > 0 Then
                    OutputBox.Text += ChrW(Memory.GetValue(MemoryIndex))
                Else
                    OutputBox.Text = OutputBox.Text.Substring(0, OutputBox.Text.Length - 1)
                End If
            Case ","
                ' Past the end of input, or when running in reverse, cInput stays 0, so the cell
                ' is set to 0.
                If Direction > 0 And InputIndex < InputBox.TextLength Then
                    cInput = Asc(InputBox.Text.Substring(InputIndex, 1))
                End If
                Memory.SetValue(cInput, MemoryIndex)
                InputIndex += Direction
            Case "["
                If Memory.GetValue(MemoryIndex) = 0 Then
                    CommandIndex = FindIndex(Commands, CommandIndex, Commands.TextLength - 1, "]", 1)
                End If
            Case "]"
                If Memory.GetValue(MemoryIndex) <> 0 Then
                    ' Subtracting Direction leaves the index one before the matching [, and Run's
                    ' increment then lands on it so the test repeats; in +[-] the ] at 3 finds [
                    ' at 1, giving 0, then 1.
                    CommandIndex = FindIndex(Commands, CommandIndex, 0, "[", -1) - Direction
                End If
        End Select
        RaiseEvent MemoryLocationChanged()
    End Sub

    Private Function FindIndex(ByVal refBox As TextBox, ByVal Start As Integer, ByVal EndIndex As Integer, ByVal sChar As String, ByVal Direction As Integer) As Integer
        Dim iDepth As Integer 'Open loops between Start and iPos, the one at Start included
        ' Every bracket other than sChar, including the one at Start, raises the depth; for [[]]
        ' from 0 the depth runs 1, 2, 1, 0 and 3 is returned.
        For iPos As Integer = Start To EndIndex Step Direction
            Select Case refBox.Text.Substring(iPos, 1)
                Case sChar
                    iDepth -= 1
                    If iDepth = 0 Then
                        Return iPos
                    End If
                Case "[", "]"
                    iDepth += 1
            End Select
        Next
        Return EndIndex 'No match: the jump goes as far as the search went
    End Function

    Public Sub Break()
        bStop = True
    End Sub
End Class
