''' <summary>
''' Maps each export format code, such as PNG or ANS, to a value of the form "short name|long name",
''' and looks up in both directions between codes, short names and long names. Lookups that find
''' nothing return an empty string. Because the base is a Hashtable, the scans over Keys or Values
''' run in no fixed order and stop at the first match, so names must stay unique across entries for
''' results to be stable.
''' </summary>
Public Class ExportFileTypes
    Inherits Hashtable

    ''' <summary>
    ''' Every value added here holds exactly one "|", so both parts the lookups split out exist for
    ''' these entries.
    ''' </summary>
    Public Sub New()
        Me.Add("FENVALIN", "TheDraw Font|TheDraw Font File")
        Me.Add("ATEF", "Ansi Text Editor Font|Ansi Text Editor (ATE) Font File")
        Me.Add("PNG", ".PNG Image|Portable Network Graphics Image File")
        Me.Add("BMP", "Windows Bitmap|Windows Bitmap Image File")
        Me.Add("ICO", "Windows ICON|Windows Icon Image File")
        Me.Add("GIF", "GIF Image|Graphics Interchange Format (GIF) Image File")
        Me.Add("TIF", "TIFF Image|Tagged Image File Format (TIFF) Image File")
        Me.Add("JPG", "JPEG Image|Joint Photographic Experts Group (JPEG) Image File")
        Me.Add("WMF", "WMF Image|Windows Meta File Format Image File")
        Me.Add("EMF", "EMF Image|Enhanced Metafile Format Image File")
        Me.Add("ANS", "ANSI Text|MS-DOS ANSI Text File")
        Me.Add("ASC", "ASCII Text|ASCII Text File")
        Me.Add("PCB", "PCBoard Text|PCBoard BBS (PCB) ANSI Text File")
        Me.Add("BIN", "Binary Text|Binary ANSI (XBIN) Text File")
        Me.Add("WC2", "Wildcat 2 Text|Wildcat BBS V2.X (WC2) ANSI Text File")
        Me.Add("WC3", "Wildcat 3 Text|Wildcat BBS V3.X (WC3) ANSI Text File")
        Me.Add("AVT", "Avatar Text|Avatar ANSI Text File")

    End Sub

    ''' <summary>
    ''' Returns the part before "|"; for example, "PNG" gives ".PNG Image". An unknown key makes
    ''' Item return Nothing, which takes the else branch and returns "". A value without "|" is
    ''' returned whole.
    ''' </summary>
    Public Function GetShortName(key As String) As String
        Dim sTmp As String = MyBase.Item(key)
        If sTmp IsNot Nothing And sTmp <> String.Empty Then
            If InStr(1, sTmp, "|") > 0 Then
                sTmp = Split(sTmp, "|")(0)
            End If
        Else
            sTmp = ""
        End If
        Return sTmp
    End Function

    ''' <summary>
    ''' Like GetShortName but takes the part after "|"; for example, "BMP" gives "Windows Bitmap
    ''' Image File".
    ''' </summary>
    Public Function GetLongName(key As String) As String
        Dim sTmp As String = MyBase.Item(key)
        If sTmp IsNot Nothing And sTmp <> String.Empty Then
            If InStr(1, sTmp, "|") > 0 Then
                sTmp = Split(sTmp, "|")(1)
            End If
        Else
            sTmp = ""
        End If
        Return sTmp
    End Function

    ''' <summary>
    ''' Returns the first key whose long name equals LongName exactly, with case mattering; a value
    ''' without "|" is compared whole. Returns "" when nothing matches.
    ''' </summary>
    Public Function GetKeyFromLongName(LongName As String) As String
        Dim sOut As String = ""
        For Each key As String In Keys
            Dim sTmp As String = Item(key).ToString()
            If InStr(1, sTmp, "|") > 0 Then
                If Split(sTmp, "|")(1).Equals(LongName) Then
                    sOut = key
                    Exit For
                End If
            Else
                If sTmp.Equals(LongName) Then
                    sOut = key
                    Exit For
                End If
            End If
        Next

        Return sOut
    End Function

    ''' <summary>
    ''' Mirror of GetKeyFromLongName on the short name; for example, "GIF Image" gives "GIF".
    ''' </summary>
    Public Function GetKeyFromShortName(ShortName As String) As String
        Dim sOut As String = ""
        For Each key As String In Keys
            Dim sTmp As String = Item(key).ToString()
            If InStr(1, sTmp, "|") > 0 Then
                If Split(sTmp, "|")(0).Equals(ShortName) Then
                    sOut = key
                    Exit For
                End If
            Else
                If sTmp.Equals(ShortName) Then
                    sOut = key
                    Exit For
                End If
            End If
        Next

        Return sOut
    End Function

    ''' <summary>
    ''' Scans values only, and skips any value without "|", where the key lookups compare such a
    ''' value whole.
    ''' </summary>
    Public Function GetLongNameFromShortName(ShortName As String) As String
        Dim sOut As String = ""
        For Each tval As String In Values
            If InStr(1, tval, "|") > 0 Then
                If Split(tval, "|")(0).Equals(ShortName) Then
                    sOut = Split(tval, "|")(1)
                    Exit For
                End If
            End If
        Next

        Return sOut
    End Function

    Public Function GetShortNameFromLongName(LongName As String) As String
        Dim sOut As String = ""
        For Each tval As String In Values
            If InStr(1, tval, "|") > 0 Then
                If Split(tval, "|")(1).Equals(LongName) Then
                    sOut = Split(tval, "|")(0)
                    Exit For
                End If
            End If
        Next

        Return sOut
    End Function

    ''' <summary>
    ''' Pulls the code out of a label. "Export as .PNG Image" loses its first ten characters to
    ''' become ".PNG Image". The first space is then at position 5, so Mid takes 5 - 2 = 3
    ''' characters from position 2, giving "PNG". The prefix test ignores case. A label without that
    ''' prefix, without a leading dot, or without a space after the code returns "".
    ''' </summary>
    Public Function GetKeyFromLabel(sLabel As String) As String
        Dim key As String = ""
        If Left(sLabel, 10).ToLower() = "export as " Then
            sLabel = Right(sLabel, sLabel.Length - 10)
            If Left(sLabel, 1) = "." And InStr(1, sLabel, " ") > 1 Then
                key = Mid(sLabel, 2, InStr(1, sLabel, " ") - 2)
            End If
        End If
        Return key
    End Function

End Class
