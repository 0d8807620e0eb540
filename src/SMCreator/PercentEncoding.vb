Namespace SMCreator
Friend Module PercentEncoding
    ''' <summary>
    ''' Escapes all but unreserved characters; a space becomes %20.
    ''' </summary>
    Friend Function Encode(ByVal text As String) As String
        Return Uri.EscapeDataString(text)
    End Function
End Module
End Namespace
