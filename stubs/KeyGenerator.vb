'' Stand-in for the maker's licence key generator WindowsApplication1.KeyGenerator. It MAKES NO
'' KEY: GenerateKey returns a value that no entered or stored key can equal, so every activation
'' code is refused. It does not return Nothing, because Nothing = "" is True in VB.
Namespace WindowsApplication1

    Public Class KeyGenerator

        ''' <summary>
        ''' A NUL character (which neither the code boxes nor the saved settings can hold) followed by
        ''' a new Guid, different on every call.
        ''' </summary>
        Public Function GenerateKey(ByVal serial As String) As String
            Return ChrW(0) & Guid.NewGuid().ToString()
        End Function
    End Class

End Namespace
