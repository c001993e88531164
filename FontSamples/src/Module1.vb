Module Module1
    ''' <summary>
    ''' Passes nIndex through unchanged and returns the native call's result.
    ''' </summary>
    Public Function GetSystemMetrics(ByVal nIndex As Integer) As Integer
        Return Global.NativeStandIns.User32StandIns.GetSystemMetrics(nIndex)
    End Function

    ''' <summary>
    ''' One shared module-wide value, starting at zero.
    ''' </summary>
    Public dontupdate As Integer
End Module
