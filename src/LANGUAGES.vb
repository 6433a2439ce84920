''' <summary>
''' The texts that the program asks for by key.
''' </summary>
Friend NotInheritable Class LANGUAGES

    ''' <summary>
    ''' UP and DOWN equal the values that the Up and Down buttons pass to GanttHelpers.MoveTask.
    ''' An unknown key gives an empty string.
    ''' </summary>
    Public Shared Function LANGUAGE_ITEM(ByVal KEY As String) As String
        Select Case KEY
            Case "UP"
                Return ResourceStrings.GetText(576356424)
            Case "DOWN"
                Return ResourceStrings.GetText(576356395)
            Case "RESOURCE_COMMERCIAL"
                Return "Commercial"
            Case "RESOURCE_PROGRAMMER"
                Return "Programmer"
            Case "LANGUAGE_SUBJECT"
                Return "Task "
            Case "COMMON_START_DATE"
                Return "Start:"
            Case "COMMON_END_DATE"
                Return "End:"
            Case "COMMON_DAYS"
                Return "days"
            Case "GANTT_COLUMN_14"
                Return "Milestone:"
            Case "GANTT_COLUMN_15"
                Return "% complete"
        End Select
        Return String.Empty
    End Function

End Class
