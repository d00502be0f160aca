Module Module1

    ''' <summary>
    ''' Module-level flag shared by all code in LanbeTec.
    ''' </summary>
    Public scrolling As Boolean

End Module
