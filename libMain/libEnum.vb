Public Class libEnum
    ''' <summary>
    ''' Stored as a Byte: True is 1 and False is 0; libHTML's Deleted filters ask for False.
    ''' </summary>
    Public Enum CMSBoolean As Byte
        [True] = 1
        [False] = 0
    End Enum
End Class
