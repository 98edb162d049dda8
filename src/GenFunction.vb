' General helpers shared by the Theatre pages.
Public Class GenFunction
    Public Function GetDateString(value As Date, format As String) As String
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function
End Class
