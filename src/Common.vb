Namespace Passwordstate
    Public Module Common
        ' The head's styling for the classes the pages use.
        Public Function ReturnCSSStyling() As String
            Return "<style>.stLink2 { margin-right: 1em; } .stLink2_Disabled { margin-right: 1em; color: gray; pointer-events: none; }</style>"
        End Function
    End Module
End Namespace
