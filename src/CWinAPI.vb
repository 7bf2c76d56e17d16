Imports System.Runtime.InteropServices
''' <summary>
''' timeGetTime wraps to 0 after about 49.7 days. The constructor holds nothing.
''' </summary>
Public Class CWinAPI
    Public Sub New()

    End Sub
    ' Returns the number of milliseconds, up to 2^32-1, that have elapsed since Windows was last started.
    <DllImport("BaHartDrv70.dll", CharSet:=CharSet.Ansi)> _
    Public Shared Function timeGetTime() As UInteger

    End Function
End Class
