''' <summary>
''' Parses text into a Single, accepting either '.' or ',' as the decimal mark by converting it to
''' the current culture's separator.
''' </summary>
Public Class CData

    ''' <summary>
    ''' Read once when the class initializes, so later culture changes are not seen.
    ''' </summary>
    Private Shared m_sDecSep As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator.ToString

    Public Shared Function getFloatFromString(sVal As String, ByRef rfOut As Single) As Boolean
        Dim sToFix As String = sVal
        Dim fRet As Single = 0 : rfOut = 0

        ' rfOut stays 0 when False is returned.
        If sVal = "-/-" Or sVal = "" Then
            Return False
        End If

        If m_sDecSep = "," Then
            sToFix = sToFix.Replace(".", ",")
        End If

        If m_sDecSep = "." Then
            sToFix = sToFix.Replace(",", ".")
        End If

        If Not Single.TryParse(sToFix, fRet) Then
            Return False
        End If

        rfOut = fRet
        Return True
    End Function
End Class
