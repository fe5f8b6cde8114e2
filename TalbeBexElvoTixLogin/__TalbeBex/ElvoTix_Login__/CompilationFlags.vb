' Declares one compile-time Boolean switch, set to True.
Namespace __TalbeBex.ElvoTix_Login__
    Public Module CompilationFlags
        ''' <summary>
        ''' Being a Const, its value is compiled into each reader.
        ''' </summary>
        Public Const EnableCurrentDirectoryWrapper As Boolean = True
    End Module
End Namespace
