''' <summary>
''' Stores and restores the public settings of a derived class under the application's title and a
''' chosen section, using Visual Basic's SaveSetting, GetSetting and DeleteSetting. Save and Load
''' reflect over every public property that can be read and written, skipping names in the exclusion
''' list, and convert by property type. Load passes each property's current value as the default, so
''' a key never saved leaves that property unchanged. Title is fixed when the object is built, while
''' SubTitle selects the section and can be changed before a Save or Load call.
''' </summary>
Public Class SettingsTemplate
    ''' <summary>
    ''' Exact, case-sensitive property names that Save and Load must not persist.
    ''' </summary>
    Private m_Ignore As New List(Of String)
    Private _Title As String = ""
    Public ReadOnly Property Title() As String
        Get
            Return _Title
        End Get
    End Property
    Dim _SubTitle As String
    ''' <summary>
    ''' Get/Set the section that the settings are stored in
    ''' </summary>
    Public Property SubTitle() As String
        Get
            Return _SubTitle
        End Get
        Set(ByVal value As String)
            _SubTitle = value
        End Set
    End Property
    Sub New()
        SubTitle = "Various"
        ' The executing assembly must carry an AssemblyTitleAttribute, because the first element
        ' of the returned array is taken without a check and an empty array throws here.
        Dim ass As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly
        Dim _at As Reflection.AssemblyTitleAttribute = _
            DirectCast(ass.GetCustomAttributes(GetType( _
                Reflection.AssemblyTitleAttribute), False)(0),  _
                Reflection.AssemblyTitleAttribute)
        _Title = _at.Title
        ' SubTitle is readable and writable, so without this entry it would be stored as a setting
        ' inside its own section.
        m_Ignore.Add("SubTitle")
        m_Ignore.Add("Title")
        _SubTitle = "Various"
    End Sub
    ''' <summary>
    ''' Linear scan using String.Equals, so "subtitle" is not excluded.
    ''' </summary>
    Public Function isExcluded(sName As String) As Boolean
        For Each s As String In m_Ignore
            If s.Equals(sName) Then
                Return True
            End If
        Next
        Return False
    End Function
    Public Function isEnum(ByVal t As System.Type) As Boolean
        Dim bFound As Boolean = False
        Try
            ' GetUnderlyingType throws for a type that is not an enum, and the catch turns that
            ' into False rather than letting it escape.
            Dim u As System.Type = [Enum].GetUnderlyingType(t)
            If u IsNot Nothing Then
                bFound = True
            Else
                bFound = False
            End If
        Catch ex As Exception
            bFound = False
        End Try
        Return bFound
    End Function
    Public Sub Save()
        Dim bProcessed As Boolean
        Dim o As System.Object = Nothing
        Dim p As Reflection.PropertyInfo = Nothing
        Dim n As String
        bProcessed = False
        ' GetType returns the runtime type, so the public properties declared by a derived class
        ' are included.
        For Each p In Me.GetType().GetProperties()
            bProcessed = True
            If p.CanRead And p.CanWrite And Not isExcluded(p.Name) Then
                n = p.Name
                ' A String property left as Nothing is saved as an empty string.
                o = p.GetValue(Me, Nothing)
                If p.PropertyType Is GetType(String) Then
                    SaveVariousSet(n, Convert.ToString(o))
                ElseIf p.PropertyType Is GetType(Boolean) Then
                    ' The Boolean is passed through BinFunctions before it is stored, and Load
                    ' reverses this with ConvertIntegerToBoolean.
                    SaveVariousSet(n, BinFunctions.ConvertBooleanToInteger(CBool(o)))
                ElseIf p.PropertyType Is GetType(Integer) Or
                        p.PropertyType Is GetType(Byte) Or
                        p.PropertyType Is GetType(Long) Then
                    SaveVariousSet(n, o.ToString)
                ElseIf p.PropertyType Is GetType(Double) Or
                        p.PropertyType Is GetType(Single) Or
                        p.PropertyType Is GetType(Decimal) Then
                    ' The text comes from ToString with the current culture, and Load parses it
                    ' back with CDbl, CSng or CDec, which also use the current culture.
                    SaveVariousSet(n, o.ToString)
                ElseIf isEnum(p.PropertyType) = True Then
                    ' Enums are stored as their Integer value rather than their name.
                    SaveVariousSet(n, CInt(o).ToString)
                Else
                    bProcessed = False
                End If
            Else
                bProcessed = False
            End If
        Next
    End Sub
    Public Sub Load()
        Dim bProcessed As Boolean
        Dim o As Object = Nothing
        Dim p As Reflection.PropertyInfo = Nothing
        Dim n As String
        Dim pName As Reflection.PropertyInfo
        Dim v As Object = Nothing
        bProcessed = False
        For Each p In Me.GetType().GetProperties()
            bProcessed = True
            If p.CanRead And p.CanWrite And Not isExcluded(p.Name) Then
                n = p.Name
                ' The current value becomes the default, so a missing key keeps it: an Integer
                ' property holding 5 with no stored key gets "5" back and is set to 5 again.
                o = p.GetValue(Me, Nothing)
                ' This looks up the same property by name again, so pName refers to the same
                ' member as p.
                pName = Me.GetType.GetProperty(p.Name)
                If p.PropertyType Is GetType(String) Then
                    v = ReadVariousSet(n, Convert.ToString(o))
                    pName.SetValue(Me, CStr(v), Nothing)
                ElseIf p.PropertyType Is GetType(Boolean) Then
                    v = ReadVariousSet(n, BinFunctions.ConvertBooleanToInteger(CBool(o)))
                    pName.SetValue(Me, BinFunctions.ConvertIntegerToBoolean(CInt(v)), Nothing)
                ElseIf p.PropertyType Is GetType(Integer) Or
                        p.PropertyType Is GetType(Byte) Or
                        p.PropertyType Is GetType(Long) Then
                    ' The stored text is converted back to the property's own type, because
                    ' SetValue needs a value of that exact type.
                    v = ReadVariousSet(n, o.ToString)
                    If p.PropertyType Is GetType(Byte) Then
                        pName.SetValue(Me, CByte(v), Nothing)
                    ElseIf p.PropertyType Is GetType(Integer) Then
                        pName.SetValue(Me, CInt(v), Nothing)
                    Else
                        pName.SetValue(Me, CLng(v), Nothing)
                    End If
                ElseIf p.PropertyType Is GetType(Double) Or
                        p.PropertyType Is GetType(Single) Or
                        p.PropertyType Is GetType(Decimal) Then
                    v = ReadVariousSet(n, o.ToString)
                    If p.PropertyType Is GetType(Double) Then
                        pName.SetValue(Me, CDbl(v), Nothing)
                    ElseIf p.PropertyType Is GetType(Single) Then
                        pName.SetValue(Me, CSng(v), Nothing)
                    ElseIf p.PropertyType Is GetType(Decimal) Then
                        pName.SetValue(Me, CDec(v), Nothing)
                    End If
                ElseIf isEnum(p.PropertyType) = True Then
                    v = ReadVariousSet(n, o)
                    pName.SetValue(Me, CInt(v), Nothing)
                Else
                    bProcessed = False
                End If
            Else
                bProcessed = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' The value is always stored as text via CStr; failures are reported to
    ''' Globals.HandleException and are not rethrown.
    ''' </summary>
    Public Sub SaveVariousSet(ByVal n As String, ByVal v As Object)
        Try
            SaveSetting(_Title, _SubTitle, n, CStr(v))
        Catch exp As Exception
            Globals.HandleException(UserInterface.GetCurrentClassAndMethod(exp.InnerException, Me, System.Reflection.MethodBase.GetCurrentMethod.GetParameters) +
            ",  Method " +
            New System.Diagnostics.StackFrame(0).GetMethod.Name +
            " , Stack: " +
            System.Reflection.MethodBase.GetCurrentMethod.Name, exp, "")
        End Try
    End Sub
    Public Function ReadVariousSet(ByVal n As String, ByVal def As Object) As Object
        Try
            ' GetSetting returns the stored string, or the default converted to a string when the
            ' key does not exist.
            Return GetSetting(_Title, _SubTitle, n, CStr(def))
        Catch exp As Exception
            Globals.HandleException(UserInterface.GetCurrentClassAndMethod(exp.InnerException, Me, System.Reflection.MethodBase.GetCurrentMethod.GetParameters) +
            ",  Method " +
            New System.Diagnostics.StackFrame(0).GetMethod.Name +
            " , Stack: " +
            System.Reflection.MethodBase.GetCurrentMethod.Name, exp, "")
            ' After an exception has been reported, the caller receives the untouched default.
            Return def
        End Try
    End Function
    ''' <summary>
    ''' This removes a single key from the current section; like the other helpers, it reports
    ''' errors and does not rethrow them.
    ''' </summary>
    Public Sub DeleteVariousSet(ByVal n As String)
        Try
            DeleteSetting(_Title, _SubTitle, n)
        Catch exp As Exception
            Globals.HandleException(UserInterface.GetCurrentClassAndMethod(exp.InnerException, Me, System.Reflection.MethodBase.GetCurrentMethod.GetParameters) +
            ",  Method " +
            New System.Diagnostics.StackFrame(0).GetMethod.Name +
            " , Stack: " +
            System.Reflection.MethodBase.GetCurrentMethod.Name, exp, "")
        End Try
    End Sub
End Class
