''' <summary>
''' Holds one calendar entry's start date, start time, program code and church, all as strings.
''' </summary>
Public Structure iCalCalEntry
    Dim StartDateFrom As String
    Dim StartTime As String
    Dim Programkode As String 'Date, FN or eventcode
    Dim Church As String

    ''' <summary>
    ''' Sets all four fields to Nothing; as this is a structure, only the copy it is called on
    ''' changes.
    ''' </summary>
    Public Sub Clear()
        StartDateFrom = Nothing
        StartTime = Nothing
        Programkode = Nothing
        Church = Nothing
    End Sub

End Structure
