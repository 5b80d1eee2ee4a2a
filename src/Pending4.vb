' Placeholders until the graders of exam 4 are written (see its issue): each leaves its tasks
' ungraded (False). The exam's own graders replace this file.
Partial Module Answer4
    Private Function CheckQ404() As Boolean
    End Function
    Private Function CheckQ405() As Boolean
    End Function
    Private Function CheckQ406() As Boolean
    End Function
    Private Function CheckQ409() As Boolean
    End Function
    Private Function CheckQ412() As Boolean
    End Function
    Private Function CheckQ418() As Boolean
    End Function
End Module
