' Placeholders until the graders of exam 3 are written (see its issue): each leaves its tasks
' ungraded (False). The exam's own graders replace this file.
Partial Module Answer3
    Private Function CheckQ301() As Boolean
    End Function
    Private Function CheckQ302() As Boolean
    End Function
    Private Function CheckQ303() As Boolean
    End Function
    Private Function CheckQ304() As Boolean
    End Function
    Private Function CheckQ306() As Boolean
    End Function
    Private Function CheckQ307() As Boolean
    End Function
    Private Function CheckQ308() As Boolean
    End Function
    Private Function CheckQ311() As Boolean
    End Function
    Private Function CheckQ312() As Boolean
    End Function
    Private Function CheckQ313() As Boolean
    End Function
    Private Function CheckQ315() As Boolean
    End Function
    Private Function CheckQ316() As Boolean
    End Function
    Private Function CheckQ318() As Boolean
    End Function
    Private Function CheckQ320() As Boolean
    End Function
End Module
