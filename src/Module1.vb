''' <summary>
''' Holds one project-wide string that any code can read or overwrite.
''' </summary>
Module Module1
    ''' <summary>
    ''' Stays Nothing until some code assigns it.
    ''' </summary>
    Public pSelection As String
End Module
