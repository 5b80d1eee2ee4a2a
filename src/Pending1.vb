' Placeholders until the graders of exam 1 are written (see its issue): each leaves its tasks
' ungraded (False). The exam's own graders replace this file.
Partial Module Answer1
    Private Function CheckQ101() As Boolean
    End Function
    Private Function CheckQ103() As Boolean
    End Function
    Private Function CheckQ105() As Boolean
    End Function
    Private Function CheckQ106() As Boolean
    End Function
    Private Function CheckQ107() As Boolean
    End Function
    Private Function CheckQ109() As Boolean
    End Function
    Private Function CheckQ110() As Boolean
    End Function
    Private Function CheckQ111() As Boolean
    End Function
    Private Function CheckQ112() As Boolean
    End Function
    Private Function CheckQ113() As Boolean
    End Function
    Private Function CheckQ118() As Boolean
    End Function
End Module
