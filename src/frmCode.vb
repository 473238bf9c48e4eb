Public Class frmCode
    'Shows code, input or output of Brainfuck
End Class
