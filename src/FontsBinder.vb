''' <summary>
''' Lets a BinaryFormatter build only the types the program's own font files hold: FENVALINFont
''' (alone in a .TDFX entry, or in a list) and AnsiFont, with their characters, cells and enums.
''' Any other type in a file stops the read with a SerializationException.
''' </summary>
Public Class FontsBinder
    Inherits System.Runtime.Serialization.SerializationBinder

    Private Shared ReadOnly FontTypes As Type() = {GetType(FENVALINFont), GetType(chardef), GetType(CharDataChar), GetType(eColor), GetType(eFontType),
        GetType(List(Of FENVALINFont)), GetType(AnsiFont), GetType(AnsiChar), GetType(eAnsiFontTypes), GetType(eLetterCase), GetType(ScreenChar),
        GetType(SmushPoint), GetType(List(Of SmushPoint)), GetType(ArrayList)}

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        For Each t As Type In FontTypes
            If t.FullName = typeName Then Return t
        Next
        Throw New System.Runtime.Serialization.SerializationException("A font file may not hold the type " & typeName)
    End Function
End Class
