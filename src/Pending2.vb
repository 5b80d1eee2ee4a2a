' Placeholders until the graders of exam 2 are written (see its issue): each leaves its tasks
' ungraded (False). The exam's own graders replace this file.
Partial Module Answer2
    Private Function CheckQ201() As Boolean
    End Function
    Private Function CheckQ202() As Boolean
    End Function
    Private Function CheckQ206() As Boolean
    End Function
    Private Function CheckQ208() As Boolean
    End Function
    Private Function CheckQ211() As Boolean
    End Function
    Private Function CheckQ212() As Boolean
    End Function
    Private Function CheckQ213() As Boolean
    End Function
    Private Function CheckQ214() As Boolean
    End Function
    Private Function CheckQ216() As Boolean
    End Function
    Private Function CheckQ218() As Boolean
    End Function
    Private Function CheckQ219() As Boolean
    End Function
    Private Function CheckQ220() As Boolean
    End Function
End Module
