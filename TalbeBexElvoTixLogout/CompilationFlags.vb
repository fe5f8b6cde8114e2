''' <summary>
''' Holds one Boolean constant, set to True, which is inlined wherever it is referenced at compile
''' time.
''' </summary>
Module CompilationFlags
    Public Const EnableCurrentDirectoryWrapper As Boolean = True
End Module
