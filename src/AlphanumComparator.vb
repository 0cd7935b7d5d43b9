Namespace AlphanumComparator
    ''' <summary>
    ''' Natural order for strings: runs of digits compare as numbers, so "Font2" comes before
    ''' "Font10"; other runs compare as text, ignoring case.
    ''' </summary>
    Public Class AlphanumComparator
        Implements IComparer(Of String)

        Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements IComparer(Of String).Compare
            If x Is Nothing Or y Is Nothing Then Return String.Compare(x, y)
            Dim ix As Integer = 0
            Dim iy As Integer = 0
            While ix < x.Length And iy < y.Length
                Dim sX As String = NextChunk(x, ix)
                Dim sY As String = NextChunk(y, iy)
                Dim iResult As Integer
                If Char.IsDigit(sX(0)) And Char.IsDigit(sY(0)) Then
                    ' Longer digit runs are larger numbers once leading zeros are gone.
                    Dim nX As String = sX.TrimStart("0"c)
                    Dim nY As String = sY.TrimStart("0"c)
                    iResult = nX.Length.CompareTo(nY.Length)
                    If iResult = 0 Then iResult = String.CompareOrdinal(nX, nY)
                Else
                    iResult = String.Compare(sX, sY, StringComparison.OrdinalIgnoreCase)
                End If
                If iResult <> 0 Then Return iResult
            End While
            Return (x.Length - ix).CompareTo(y.Length - iy)
        End Function

        ''' <summary>
        ''' Returns the run of digits or of non-digits that starts at iPos and moves iPos past it.
        ''' </summary>
        Private Function NextChunk(ByVal s As String, ByRef iPos As Integer) As String
            Dim iStart As Integer = iPos
            Dim bDigit As Boolean = Char.IsDigit(s(iPos))
            While iPos < s.Length AndAlso Char.IsDigit(s(iPos)) = bDigit
                iPos += 1
            End While
            Return s.Substring(iStart, iPos - iStart)
        End Function
    End Class
End Namespace
