Module Module1
    ''' <summary>
    ''' Takes an SM_ metric index; returns 0 for an unknown index.
    ''' </summary>
    Public Declare Function GetSystemMetrics Lib "user32" (ByVal nIndex As Integer) As Integer

    Public dontupdate As Integer
End Module
