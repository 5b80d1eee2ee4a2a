' Placeholders until the graders of exam 5 are written (see its issue): each leaves its tasks
' ungraded (False). The exam's own graders replace this file.
Partial Module Answer5
    Private Function CheckQ501() As Boolean
    End Function
    Private Function CheckQ502() As Boolean
    End Function
    Private Function CheckQ503() As Boolean
    End Function
    Private Function CheckQ504() As Boolean
    End Function
    Private Function CheckQ505() As Boolean
    End Function
    Private Function CheckQ508() As Boolean
    End Function
    Private Function CheckQ509() As Boolean
    End Function
    Private Function CheckQ511() As Boolean
    End Function
    Private Function CheckQ512() As Boolean
    End Function
    Private Function CheckQ515() As Boolean
    End Function
    Private Function CheckQ517() As Boolean
    End Function
    Private Function CheckQ518() As Boolean
    End Function
    Private Function CheckQ520() As Boolean
    End Function
End Module
