' Keeps the program's shared state as public module fields that any code in the project can read
' and change directly. It holds a 16-color palette, outline byte tables, the Screen grid with its
' cursor and attribute defaults, ANSI color code strings, header byte sequences, character-name
' and HTML text tables, and settings objects. Field initializers run once, when the module is
' first used, which also fixes when the auto-load timer starts. Screen and oMain stay Nothing
' until assigned. HandleException appends a versioned report to ErrorLog.txt in the executing
' assembly's folder.
Imports System.Reflection

Public Module Globals

    ''' <summary>
    ''' Captured once at module initialization; HandleException uses its Location to find the folder
    ''' for the log file.
    ''' </summary>
    Public executing_assembly As Assembly = Assembly.GetExecutingAssembly

#Region "Types"
    ''' <summary>
    ''' Without explicit values the members run 0 to 5 in declaration order, so inserting or
    ''' reordering a member shifts every later column index.
    ''' </summary>
    Public Enum enumFontsGridColumns
        Num
        Title
        Spacing
        TypeName
        TypeIcon
        Characters
    End Enum
#End Region
#Region "Variables"
    ' Mapping Data
    Public AnsiColorsARGBM As New List(Of System.Windows.Media.Color)
    ''' <summary>
    ''' Sixteen opaque colors indexed 0 to 15, where each entry from 8 to 15 is a brighter form of
    ''' the entry eight places below it, e.g. index 1 (0,0,170) pairs with index 9 (85,85,255). This
    ''' order puts blue at 1 and red at 4, and AnsiForeColors and AnsiBackColors translate it into
    ''' ANSI numbering.
    ''' </summary>
    Public AnsiColorsARGB() As System.Drawing.Color = { _
        Drawing.Color.FromArgb(255, 0, 0, 0), _
        Drawing.Color.FromArgb(255, 0, 0, 170), _
        Drawing.Color.FromArgb(255, 0, 170, 0), _
        Drawing.Color.FromArgb(255, 0, 170, 170), _
        Drawing.Color.FromArgb(255, 170, 0, 0), _
        Drawing.Color.FromArgb(255, 170, 0, 170), _
        Drawing.Color.FromArgb(255, 170, 85, 0), _
        Drawing.Color.FromArgb(255, 170, 170, 170), _
        Drawing.Color.FromArgb(255, 85, 85, 85), _
        Drawing.Color.FromArgb(255, 85, 85, 255), _
        Drawing.Color.FromArgb(255, 85, 255, 85), _
        Drawing.Color.FromArgb(255, 85, 255, 255), _
        Drawing.Color.FromArgb(255, 255, 85, 85), _
        Drawing.Color.FromArgb(255, 255, 85, 255), _
        Drawing.Color.FromArgb(255, 255, 255, 85), _
        Drawing.Color.FromArgb(255, 255, 255, 255)}
    ''' <summary>
    ''' Holds the same 16 bytes as row 9 of oOutMaps, but as a separate array, so changing one does
    ''' not change the other.
    ''' </summary>
    Public OutlineMapping As Byte() = _
        {&H20, &HCD, &HC4, &HB3, &HBA, &HD5, &HBB, &HD6, _
         &HBF, &HC8, &HBE, &HC0, &HBD, &HB5, &HC7, &H20}
    ''' <summary>
    ''' Nineteen rows of 16 bytes each, stored as Object, so a caller must cast a row to Byte()
    ''' before indexing it; every row begins and ends with the same byte.
    ''' </summary>
    Public oOutMaps() As Object = { _
        New Byte() {&H20, &HC4, &HC4, &HB3, &HB3, &HDA, &HBF, &HDA, &HBF, &HC0, &HD9, &HC0, &HD9, &HB4, &HC3, &H20}, _
        New Byte() {&H20, &HCD, &HC4, &HB3, &HB3, &HD5, &HB8, &HDA, &HBF, &HD4, &HBE, &HC0, &HD9, &HB5, &HC3, &H20}, _
        New Byte() {&H20, &HC4, &HCD, &HB3, &HB3, &HDA, &HBF, &HD5, &HB8, &HC0, &HD9, &HD4, &HBE, &HB4, &HC6, &H20}, _
        New Byte() {&H20, &HCD, &HCD, &HB3, &HB3, &HD5, &HB8, &HD5, &HB8, &HD4, &HBE, &HD4, &HBE, &HB5, &HC6, &H20}, _
        New Byte() {&H20, &HC4, &HC4, &HBA, &HB3, &HD6, &HBF, &HDA, &HB7, &HC0, &HBD, &HD3, &HD9, &HB6, &HC3, &H20}, _
        New Byte() {&H20, &HCD, &HC4, &HBA, &HB3, &HC9, &HB8, &HDA, &HB7, &HD4, &HBC, &HD3, &HD9, &HB9, &HC3, &H20}, _
        New Byte() {&H20, &HC4, &HCD, &HBA, &HB3, &HD6, &HBF, &HD5, &HBB, &HC0, &HBD, &HC8, &HBE, &HB6, &HC6, &H20}, _
        New Byte() {&H20, &HCD, &HCD, &HBA, &HB3, &HC9, &HB8, &HD5, &HBB, &HD4, &HBC, &HC8, &HBE, &HB9, &HC6, &H20}, _
        New Byte() {&H20, &HC4, &HC4, &HB3, &HBA, &HDA, &HB7, &HD6, &HBF, &HD3, &HD9, &HC0, &HBD, &HB4, &HC7, &H20}, _
        New Byte() {&H20, &HCD, &HC4, &HB3, &HBA, &HD5, &HBB, &HD6, &HBF, &HC8, &HBE, &HC0, &HBD, &HB5, &HC7, &H20}, _
        New Byte() {&H20, &HC4, &HCD, &HB3, &HBA, &HDA, &HB7, &HC9, &HB8, &HD3, &HD9, &HD4, &HBC, &HB4, &HCC, &H20}, _
        New Byte() {&H20, &HCD, &HCD, &HB3, &HBA, &HD5, &HBB, &HC9, &HB8, &HC8, &HBE, &HD4, &HBC, &HB5, &HCC, &H20}, _
        New Byte() {&H20, &HC4, &HC4, &HBA, &HBA, &HD6, &HB7, &HD6, &HB7, &HD3, &HBD, &HD3, &HBD, &HB6, &HC7, &H20}, _
        New Byte() {&H20, &HCD, &HC4, &HBA, &HBA, &HC9, &HBB, &HD6, &HB7, &HC8, &HBC, &HD3, &HBD, &HB9, &HC7, &H20}, _
        New Byte() {&H20, &HC4, &HCD, &HBA, &HBA, &HD6, &HB7, &HC9, &HBB, &HD3, &HBD, &HC8, &HBC, &HB6, &HCC, &H20}, _
        New Byte() {&H20, &HCD, &HCD, &HBA, &HBA, &HC9, &HBB, &HC9, &HBB, &HC8, &HBC, &HC8, &HBC, &HB9, &HCC, &H20}, _
        New Byte() {&H20, &HDC, &HDC, &HDB, &HDB, &HDC, &HDC, &HDC, &HDC, &HDB, &HDB, &HDB, &HDB, &HDB, &HDB, &H20}, _
        New Byte() {&H20, &HDF, &HDF, &HDB, &HDB, &HDB, &HDB, &HDB, &HDB, &HDF, &HDF, &HDF, &HDF, &HDB, &HDB, &H20}, _
        New Byte() {&H20, &HDF, &HDC, &HDE, &HDD, &HDE, &HDD, &HDC, &HDC, &HDF, &HDF, &HDE, &HDD, &HDB, &HDB, &H20}}

    ' Global Data
    Public maxX As Integer = 80
    Public LinesUsed As Integer = 0
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until a ReDim sizes it, and indexing it before
    ''' then throws.
    ''' </summary>
    Public Screen(,) As ScreenChar
    Public DosFnt80x25 As New Ansifntdef()
    Public DosFnt80x50 As New Ansifntdef()
    Public bHTMLEncode As Boolean

    Public oBin As BinFileReader 'Binary File Class
    Public Fonts As New List(Of FENVALINFont) 'Need to Become Font Array
    Public lFontOff As Long = 233
    Public iBlockSize As Long = 0

    ''' <summary>
    ''' Starts as Nothing, so any use of it must come after it has been assigned.
    ''' </summary>
    Public oMain As MainForm = Nothing
#End Region

#Region "#Defaults for Reset"
    ''' <summary>
    ''' Coordinates start at 1, so minX, minY, XPos and YPos all begin on the first column and row;
    ''' MaxY allows 1200 rows, while maxX above starts the width at 80.
    ''' </summary>
    Public minX As Integer = 1
    Public minY As Integer = 1
    ''' <summary>
    ''' Foreground 7 and background 0 match DefForeColor and DefBackColor, while Blink, Reversed,
    ''' Bold and Intense start off or at zero.
    ''' </summary>
    Public ForeColor As Integer = 7
    Public BackColor As Integer = 0
    Public Blink As Boolean = False
    Public Bold As Integer = 0
    Public Intense As Integer = 0
    Public Reversed As Boolean = False
    Public XPos As Integer = 1
    Public YPos As Integer = 1
    Public LineWrap As Boolean = False
    Public MaxY As Integer = 1200
    Public CharWidth As Integer = 8
    Public CharHeight As Integer = 16
#End Region
#Region "GUI Settings"
    Public bSuppressCheckChange As Boolean = False
    Public FENVALINFileHead() As Byte = {19, &H54, &H68, &H65, &H44, &H72, &H61, &H77, &H20, _
                                    &H46, &H4F, &H4E, &H54, &H53, &H20, &H66, &H69, &H6C, _
                                    &H65, &H1A}
    ''' <summary>
    ''' VB array bounds give the upper index, so (15) yields 16 slots, indexes 0 to 15, one per
    ''' palette entry.
    ''' </summary>
    Public aColUsage(15) As Integer 'Holds the use count per color (fore only)
    Public OutputFileExists As Integer = 0
    Public bForceOverwrite As Boolean = False
#End Region

#Region "DataMaps"
    ''' <summary>
    ''' Indexed by palette position 0 to 7, each slot giving the SGR code for that color, e.g.
    ''' palette 4 (170,0,0) gives "31" here and "41" in AnsiBackColors. There are only eight
    ''' entries, so bright indexes 8 to 15 cannot be looked up directly.
    ''' </summary>
    Public AnsiForeColors() As String = {"30", "34", "32", "36", _
                "31", "35", "33", "37"}
    Public AnsiBackColors() As String = {"40", "44", "42", "46", _
                "41", "45", "43", "47"}
    Public ANSIHdr() As Byte = {27, 91, 50, 53, 53, 68, _
                                27, 91, 52, 48, 109}
    Public PCBHdr() As Byte = {64, 88, 48, 55}
    ''' <summary>
    ''' These five fields have no As clause, and type inference does not apply to module fields, so
    ''' they are typed as Object and hold boxed Integers.
    ''' </summary>
    Public DefForeColor = 7
    Public DefBackColor = 0
    Public DefBold = 0

    Public CurDefForeColor = 7
    Public CurDefBackColor = 0
#End Region

#Region "Auto Load"
    Public lAutoLoadDelay As Long = 1000
    ''' <summary>
    ''' Evaluated once when the module initializes, giving a tick count 10000 milliseconds after
    ''' that moment, since Environment.TickCount counts milliseconds.
    ''' </summary>
    Public lAutoLoadTimer As Long = Environment.TickCount + 10000
#End Region

#Region "Strings"
    ''' <summary>
    ''' Has 94 entries in character-code order from 33 through 126, so entry k belongs to code 33 +
    ''' k; e.g. index 32, "A_up", is code 65. Its base is one higher than the base of aWebChars.
    ''' </summary>
    Private aCharAbr() As String = {"excl", "dblq", "poun", "dolr", "perc", "amps", "sngq", _
        "lpar", "rpar", "star", "plus", "coma", "dash", _
        "dott", "bsla", "0_no", "1_no", "2_no", "3_no", _
        "4_no", "5_no", "6_no", "7_no", "8_no", "9_no", _
        "dblp", "semi", "lthn", "eqal", "grtr", "qest", "atsn", _
        "A_up", "B_up", "C_up", "D_up", "E_up", "F_up", "G_up", "H_up", "I_up", _
        "J_up", "K_up", "L_up", "M_up", "N_up", "O_up", "P_up", "Q_up", "R_up", _
        "S_up", "T_up", "U_up", "V_up", "W_up", "X_up", "Y_up", "Z_up", _
        "lbrk", "slsh", "rbrk", "cirf", "usco", "apos", _
        "a_lo", "b_lo", "c_lo", "d_lo", "e_lo", "f_lo", "g_lo", "h_lo", "i_lo", _
        "j_lo", "k_lo", "l_lo", "m_lo", "n_lo", "o_lo", "p_lo", "q_lo", "r_lo", _
        "s_lo", "t_lo", "u_lo", "v_lo", "w_lo", "x_lo", "y_lo", "z_lo", _
        "lqbr", "pipe", "rqbr", "tlde"}
    ''' <summary>
    ''' Entry k holds the HTML text for code 32 + k: index 0, "&amp;nbsp;", is the space, and index
    ''' 33, "A", is code 65. Characters that HTML treats as markup become entities (code 38 gives
    ''' "&amp;amp;", code 60 gives "&amp;lt;"), and entries from index 96 onward give entities for
    ''' codes 128 and above.
    ''' </summary>
    Private aWebChars() As String = {"&nbsp;", "!", "&quot;", "#", "$", "%", "&amp;", "'", "(", ")", _
                                        "*", "+", ",", "&ndash;", ".", "/", "0", "1", "2", "3", "4", _
                                        "5", "6", "7", "8", "9", ":", ";", "&lt;", "=", "&gt;", "?", "@", _
                                        "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", _
                                        "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", _
                                        "U", "V", "W", "X", "Y", "Z", "[", "\", "]", "&circ;", _
                                        "_", "`", "a", "b", "c", "d", "e", "f", "g", "h", _
                                        "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", _
                                        "s", "t", "u", "v", "w", "x", "y", "z", "{", "|", _
                                        "}", "&tilde;", "", "&Ccedil;", "&uuml;", "&eacute;", _
                                        "&acirc;", "&auml;", "&agrave;", "&aring;", "&ccedil;", _
                                        "&ecirc;", "&euml;", "&egrave;", "&iuml;", "&icirc;", _
                                        "&igrave;", "&Auml;", "&Aring;", "&Eacute;", "&aelig;", _
                                        "&AElig;", "&ocirc;", "&ouml;", "&ograve;", "&ucirc;", _
                                        "&ugrave;", "&yuml;", "&Ouml;", "&Uuml;", "&cent;", _
                                        "&pound;", "&yen;", "&#8359;", "&fnof;", "&aacute;", _
                                        "&iacute;", "&oacute;", "&uacute;", "&ntilde;", _
                                        "&Ntilde;", "&ordf;", "&ordm;", "&iquest;", "&#8976;", _
                                        "&not;", "&frac12;", "&frac14;", "&iexcl;", "&laquo;", _
                                        "&raquo;", "&#9617;", "&#9618;", "&#9619;", "&#9474;", _
                                        "&#9508;", "&#9569;", "&#9570;", "&#9558;", "&#9557;", _
                                        "&#9571;", "&#9553;", "&#9559;", "&#9565;", "&#9564;", _
                                        "&#9563;", "&#9488;", "&#9492;", "&#9524;", "&#9516;", _
                                        "&#9500;", "&#9472;", "&#9532;", "&#9566;", "&#9567;", _
                                        "&#9562;", "&#9556;", "&#9577;", "&#9574;", "&#9568;", _
                                        "&#9552;", "&#9580;", "&#9575;", "&#9576;", "&#9572;", _
                                        "&#9573;", "&#9561;", "&#9560;", "&#9554;", "&#9555;", _
                                        "&#9579;", "&#9578;", "&#9496;", "&#9484;", "&#9608;", _
                                        "&#9604;", "&#9612;", "&#9616;", "&#9600;", "&alpha;", _
                                        "&szlig;", "&Gamma;", "&pi;", "&Sigma;", "&sigma;", _
                                        "&micro;", "&tau;", "&Phi;", "&Theta;", "&Omega;", _
                                        "&delta;", "&infin;", "&phi;", "&#949;", "&cap;", "&equiv;", _
                                        "&plusmn;", "&ge;", "&le;", "&lceil;", "&rfloor;", "&divide;", _
                                        "&asymp;", "&deg;", "&sdot;", "&middot;", "&radic;", "&#8319;", _
                                        "&sup2;", "&#9632;"}
#End Region

    ''' <summary>
    ''' Constructed when the module initializes, so these objects exist before any caller reads
    ''' them.
    ''' </summary>
    Public oSett As New Settings
    Public sFontFileToLoad As String = ""
    Public oExportFileTypes As New ExportFileTypes

    ''' <summary>
    ''' Records e in the log file instead of showing it; strModule names the reporting module, and
    ''' sExtra, when not empty, adds an Extra line.
    ''' </summary>
    Sub HandleException(ByVal strModule As String, ByVal e As Exception, Optional ByVal sExtra As String = "")
        ' Every call targets the same ErrorLog.txt in the folder of the executing assembly.
        Dim strLogFile As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(executing_assembly.Location), "ErrorLog.txt")

        ' The Try has only a Finally and no Catch, so any exception thrown while building or
        ' writing the report passes on to the caller.
        Try
            Dim strError, strErrMsg As String
            ' Joins the message text, the module name and the failing method name from
            ' e.TargetSite, with blank lines made from vbCrLf pairs.
            strErrMsg = "Exception: " & e.Message & vbCrLf & vbCrLf & "Module: " & strModule & vbCrLf & "Method: " & e.TargetSite.Name & vbCrLf & vbCrLf
            If sExtra <> "" Then
                strErrMsg = strErrMsg & "Extra: " & sExtra & vbCrLf
            End If
            With System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
                strError = "Unexpected Exception! Version: " & .Major & "." & .Minor & "." & .Revision
            End With
            ' The version header line is written first, followed by the body built above.
            WriteFile(strLogFile, strError & vbCrLf & strErrMsg, True, 0, True, False, False, 0, 100, 1, 1)
        Finally
        End Try

    End Sub

End Module
