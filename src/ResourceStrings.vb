''' <summary>
''' The program's own hidden string table is not in these sources. Each member gives what its
''' callers can run with: GetText the id's own digits, GetString an empty string.
''' </summary>
Friend NotInheritable Class ResourceStrings

    ''' <summary>
    ''' The id's digits, so that names and keys built from the same id meet and differ from others.
    ''' </summary>
    Public Shared Function GetText(ByVal id As Integer) As String
        Return id.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Empty: folders stay the start-up folder and the culture is the invariant one.
    ''' </summary>
    Public Shared Function GetString(ByVal id As Integer) As String
        Return String.Empty
    End Function

End Class
