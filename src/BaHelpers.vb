''' <summary>
''' Turns commas in text into points, such as decimal separators.
''' </summary>
Public Class BaHelpers
    Public Shared Function CommaToPoint(ByVal sIn As String) As String
        ' Every comma is replaced, so "1,5" gives "1.5"; a Nothing input throws.
        Return sIn.Replace(",", ".")
    End Function
End Class
