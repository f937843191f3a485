''' <summary>
''' Keeps the program's settings in module-level variables and moves them to and from an INI file,
''' named after the product and located in App_Path, through the Windows profile API. INI_Save_Load
''' writes each setting under the "Data" section via PutIni, or reads each one back via GetIni. When
''' the file is missing or any value fails to convert, it falls back to the Setting_Syokika defaults
''' and rewrites the file at once. GetIni and PutIni skip the API call when the target folder is
''' missing or an argument is too long. The module also holds small helpers: a range check for
''' late-bound objects, digit widening, and an input dialog that exchanges text through shared
''' fields.
''' </summary>
Module modINI
    ''' <summary>
    ''' Copies one key's value into the caller's string buffer, followed by a null character. GetIni
    ''' ignores the returned character count and finds the end of the value by searching for that
    ''' null.
    ''' </summary>
    Public Declare Auto Function GetPrivateProfileString Lib "kernel32.dll" (
  ByVal lpAppName As String,
  ByVal lpKeyName As String,
  ByVal lpDefault As String,
  ByVal lpReturnedString As String,
  ByVal nSize As Integer,
  ByVal lpFileName As String) As Integer

    Public Declare Auto Function WritePrivateProfileString Lib "kernel32.dll" (
    ByVal lpAppName As String,
    ByVal lpKeyName As String,
    ByVal lpString As String,
    ByVal lpFileName As String) As Boolean

    ''' <summary>
    ''' Settings file name only, such as Foo.ini for a product named Foo; INI_Save_Load joins it to
    ''' App_Path.
    ''' </summary>
    Public ReadOnly INI_Name As String = Application.ProductName & ".ini"

    ''' <summary>
    ''' Limit of 5120 characters on the section, key, default and file name lengths, and the base
    ''' size of GetIni's read buffer.
    ''' </summary>
    Private max_ini_length As Integer = 5 * 1024

    ''' <summary>
    ''' Writes one key without reporting failure. It returns silently when the file's folder does
    ''' not exist or the section, key or file name is longer than max_ini_length, and it discards
    ''' the API's Boolean result.
    ''' </summary>
    Public Sub PutIni(ByVal ApName As String, ByVal KeyName As String, ByVal Param As String, Filename As String)
        If IO.Directory.Exists(IO.Path.GetDirectoryName(Filename)) = False Then Return
        If ApName.Length > max_ini_length Then Return
        If KeyName.Length > max_ini_length Then Return
        If Filename.Length > max_ini_length Then Return
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub

    ''' <summary>
    ''' Returns Defaults when the folder is missing, an argument is too long, the key is absent or
    ''' empty, or anything throws. Otherwise it returns the text before the first null character.
    ''' </summary>
    Public Function GetIni(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String
        Try
            If IO.Directory.Exists(IO.Path.GetDirectoryName(Filename)) = False Then Return Defaults
            If ApName.Length > max_ini_length Then Return Defaults
            If KeyName.Length > max_ini_length Then Return Defaults
            If Defaults.Length > max_ini_length Then Return Defaults
            If Filename.Length > max_ini_length Then Return Defaults
            ' The read buffer is max_ini_length spaces plus 0 to 49 more from Random.Next(50), so
            ' its length is between 5120 and 5169, and buf.Length is passed as the size.
            Dim a As New Random
            Dim buf As String = "".PadRight(max_ini_length + a.Next(50))
            a = Nothing
            GetPrivateProfileString(ApName, KeyName, Defaults, buf, buf.Length, Filename)
            ' The test is greater than zero, so an empty stored value, whose null sits at index 0,
            ' also yields Defaults. A stored abc puts the null at index 3 and returns abc.
            If buf.IndexOf(Convert.ToChar(0)) > 0 Then
                Return buf.Substring(0, buf.IndexOf(Convert.ToChar(0)))
            Else
                Return Defaults
            End If
        Catch ex As Exception

        End Try

        Return Defaults
    End Function

    ''' <summary>
    ''' Settings shared with the rest of the program; each has a key in INI_Save_Load and a default
    ''' in Setting_Syokika.
    ''' </summary>
    Public SaveFolderName As String
    Public SaveFileCName As String
    Public optExport_Flg As Integer
    Public Jpg_Quality_Flg As Integer
    Public Moving_End_Flg As Byte

    ''' <summary>
    ''' These starting values match Setting_Syokika and the GetIni fallbacks.
    ''' </summary>
    Public Capture_Delay_Flg As Integer = 0
    Public Capture_Minimum_Flg As Byte = 1
    Public Capture_Minimum_Width As Integer = 99
    Public Capture_Minimum_Height As Integer = 39

    Public PrinterSize_Flg As Integer 'A5:0  A4:1  B5:2  L:3
    Public PrinterMove_Flg As Byte
    Public PrinterNoOutput_Flg As Byte
    Public PrinterNoDialog_Flg As Byte

    Public ClipBoard_Poling_Span As Integer = 200

    ''' <summary>
    ''' With True, writes every setting. With False, reads them, and on a missing file or a failed
    ''' conversion restores defaults and calls itself with True to rewrite the file; that call only
    ''' writes, so the recursion stops there.
    ''' </summary>
    Public Sub INI_Save_Load(ByVal Save_Flg As Boolean)

        Dim Ini_FileName As String = IO.Path.Combine(App_Path, INI_Name)

        If Save_Flg = True Then
            ' The loop body runs once and leaves through Exit Do.
            Do
                PutIni("Data", "SaveFolderName", SaveFolderName, Ini_FileName)
                PutIni("Data", "SaveFileCName", SaveFileCName, Ini_FileName)
                PutIni("Data", "optExport_Flg", optExport_Flg.ToString, Ini_FileName)
                PutIni("Data", "Jpg_Quality_Flg", Jpg_Quality_Flg.ToString, Ini_FileName)
                PutIni("Data", "Moving_End_Flg", Moving_End_Flg.ToString, Ini_FileName)

                PutIni("Data", "Capture_Delay_Flg", Capture_Delay_Flg.ToString, Ini_FileName)
                PutIni("Data", "Capture_Minimum_Flg", Capture_Minimum_Flg.ToString, Ini_FileName)
                PutIni("Data", "Capture_Minimum_Width", Capture_Minimum_Width.ToString, Ini_FileName)
                PutIni("Data", "Capture_Minimum_Height", Capture_Minimum_Height.ToString, Ini_FileName)

                PutIni("Data", "PrinterSize_Flg", PrinterSize_Flg.ToString, Ini_FileName)
                PutIni("Data", "PrinterMove_Flg", PrinterMove_Flg.ToString, Ini_FileName)
                PutIni("Data", "PrinterNoOutput_Flg", PrinterNoOutput_Flg.ToString, Ini_FileName)
                PutIni("Data", "PrinterNoDialog_Flg", PrinterNoDialog_Flg.ToString, Ini_FileName)

                PutIni("Data", "ClipBoard_Poling_Span", ClipBoard_Poling_Span.ToString, Ini_FileName)

                PutIni("Data", "Grid_Draw_Span", Grid_Draw_Span.ToString, Ini_FileName)
                PutIni("Data", "Grid_Draw_Bold", Grid_Draw_Bold.ToString, Ini_FileName)
                PutIni("Data", "Grid_Trans_Point", Grid_Trans_Point.ToString, Ini_FileName)
                ' Colors are stored as the signed Int32 from ToArgb, and fonts as FontConverter
                ' strings, so the load branch can parse both back.
                PutIni("Data", "Grid_Draw_Color", Grid_Draw_Color.ToArgb.ToString, Ini_FileName)
                PutIni("Data", "Grid_Chk_Color_Span_Flg", Grid_Chk_Color_Span_Flg.ToString, Ini_FileName)
                PutIni("Data", "Grid_Chk_Color_Span_Count", Grid_Chk_Color_Span_Count.ToString, Ini_FileName)
                PutIni("Data", "Grid_Chk_Color_Span_Bold", Grid_Chk_Color_Span_Bold.ToString, Ini_FileName)
                PutIni("Data", "Grid_Label_Flg", Grid_Label_Flg.ToString, Ini_FileName)
                PutIni("Data", "Grid_Draw_Flg", Grid_Draw_Flg.ToString, Ini_FileName)

                PutIni("Data", "snap_Date_Caption_Flg", snap_Date_Caption_Flg.ToString, Ini_FileName)
                PutIni("Data", "snap_Date_Caption_Color", snap_Date_Caption_Color.ToArgb.ToString, Ini_FileName)
                Dim fc = New FontConverter
                PutIni("Data", "snap_Date_Caption_Font", fc.ConvertToString(snap_Date_Caption_Font), Ini_FileName)
                PutIni("Data", "snap_Date_Format_Flg", snap_Date_Format_Flg.ToString, Ini_FileName)
                PutIni("Data", "snap_Date_Position_Flg", snap_Date_Position_Flg.ToString, Ini_FileName)
                PutIni("Data", "snap_Date_Position_Span", snap_Date_Position_Span.ToString, Ini_FileName)

                PutIni("Data", "Watermark_Caption_Flg", Watermark_Caption_Flg.ToString, Ini_FileName)
                PutIni("Data", "Watermark_Caption_Color", Watermark_Caption_Color.ToArgb.ToString, Ini_FileName)
                PutIni("Data", "Watermark_Caption_Font", fc.ConvertToString(Watermark_Caption_Font), Ini_FileName)
                PutIni("Data", "Watermark_Caption_Str", Watermark_Caption_Str, Ini_FileName)
                PutIni("Data", "Watermark_Caption_Alpha", Watermark_Caption_Alpha.ToString, Ini_FileName)
                fc = Nothing
                Exit Do
            Loop

        Else
            If IO.File.Exists(Ini_FileName) Then
                Try

                    SaveFolderName = GetIni("Data", "SaveFolderName", App_Path, Ini_FileName)
                    ' A trailing backslash is removed by taking the parent path, so C:\Shots\
                    ' becomes C:\Shots. For a root such as C:\, GetDirectoryName gives Nothing and
                    ' the value is kept.
                    If SaveFolderName.EndsWith("\") = True Then
                        If IO.Path.GetDirectoryName(SaveFolderName) IsNot Nothing Then
                            SaveFolderName = IO.Path.GetDirectoryName(SaveFolderName)
                        End If
                    End If
                    SaveFileCName = GetIni("Data", "SaveFileCName", "snapshot", Ini_FileName)
                    ' Numeric defaults are widened to strings for GetIni, and the string result is
                    ' narrowed back to the variable's type on assignment. A non-numeric or
                    ' out-of-range stored value throws here and ends in the Catch, which resets
                    ' everything.
                    optExport_Flg = GetIni("Data", "optExport_Flg", 1, Ini_FileName)
                    Jpg_Quality_Flg = GetIni("Data", "Jpg_Quality_Flg", 85, Ini_FileName)
                    Moving_End_Flg = GetIni("Data", "Moving_End_Flg", 1, Ini_FileName)


                    Capture_Delay_Flg = GetIni("Data", "Capture_Delay_Flg", 0, Ini_FileName)
                    Capture_Minimum_Flg = GetIni("Data", "Capture_Minimum_Flg", 1, Ini_FileName)
                    Capture_Minimum_Width = GetIni("Data", "Capture_Minimum_Width", 99, Ini_FileName)
                    Capture_Minimum_Height = GetIni("Data", "Capture_Minimum_Height", 39, Ini_FileName)

                    PrinterSize_Flg = GetIni("Data", "PrinterSize_Flg", 1, Ini_FileName)
                    PrinterMove_Flg = GetIni("Data", "PrinterMove_Flg", 0, Ini_FileName)
                    PrinterNoOutput_Flg = GetIni("Data", "PrinterNoOutput_Flg", 1, Ini_FileName)
                    PrinterNoDialog_Flg = GetIni("Data", "PrinterNoDialog_Flg", 0, Ini_FileName)

                    ClipBoard_Poling_Span = GetIni("Data", "ClipBoard_Poling_Span", 200, Ini_FileName)

                    Grid_Draw_Span = GetIni("Data", "Grid_Draw_Span", 20, Ini_FileName)
                    Grid_Draw_Bold = GetIni("Data", "Grid_Draw_Bold", 2, Ini_FileName)
                    Grid_Trans_Point = GetIni("Data", "Grid_Trans_Point", 100, Ini_FileName)
                    Grid_Draw_Color = Color.FromArgb(GetIni("Data", "Grid_Draw_Color", Color.FromArgb(160, 160, 160).ToArgb, Ini_FileName))
                    ' A negative ToArgb means the alpha byte is 128 or more. Zero or positive
                    ' means the alpha is below 128, and the default replaces the color. The
                    ' default gray is FFA0A0A0, which is -6250336, so it passes the check.
                    If Grid_Draw_Color.ToArgb >= 0 Then
                        Grid_Draw_Color = Color.FromArgb(160, 160, 160)
                    End If
                    Grid_Chk_Color_Span_Flg = GetIni("Data", "Grid_Chk_Color_Span_Flg", 1, Ini_FileName)
                    Grid_Chk_Color_Span_Count = GetIni("Data", "Grid_Chk_Color_Span_Count", 5, Ini_FileName)
                    Grid_Chk_Color_Span_Bold = GetIni("Data", "Grid_Chk_Color_Span_Bold", 1, Ini_FileName)
                    Grid_Label_Flg = GetIni("Data", "Grid_Label_Flg", 0, Ini_FileName)
                    Grid_Draw_Flg = GetIni("Data", "Grid_Draw_Flg", 0, Ini_FileName)


                    snap_Date_Caption_Flg = GetIni("Data", "snap_Date_Caption_Flg", 0, Ini_FileName)
                    snap_Date_Caption_Color = Color.FromArgb(GetIni("Data", "snap_Date_Caption_Color", Color.Orange.ToArgb, Ini_FileName))
                    If snap_Date_Caption_Color.ToArgb >= 0 Then
                        snap_Date_Caption_Color = Color.Orange
                    End If
                    Dim FC = New FontConverter
                    ' The fallback font is Form1's font family at 20 points, turned into a
                    ' converter string so stored and default values go through the same parse.
                    snap_Date_Caption_Font = FC.ConvertFromString(GetIni("Data", "snap_Date_Caption_Font", FC.ConvertToString(New Font(Form1.Font.Name, 20)), Ini_FileName))
                    snap_Date_Format_Flg = GetIni("Data", "snap_Date_Format_Flg", 0, Ini_FileName)
                    snap_Date_Position_Flg = GetIni("Data", "snap_Date_Position_Flg", 3, Ini_FileName)
                    snap_Date_Position_Span = GetIni("Data", "snap_Date_Position_Span", 5, Ini_FileName)

                    Watermark_Caption_Flg = GetIni("Data", "Watermark_Caption_Flg", 0, Ini_FileName)
                    Watermark_Caption_Color = Color.FromArgb(GetIni("Data", "Watermark_Caption_Color", Color.LightGray.ToArgb, Ini_FileName))
                    If Watermark_Caption_Color.ToArgb >= 0 Then
                        Watermark_Caption_Color = Color.LightGray
                    End If
                    Watermark_Caption_Font = FC.ConvertFromString(GetIni("Data", "Watermark_Caption_Font", FC.ConvertToString(New Font(Form1.Font.Name, 50)), Ini_FileName))
                    Watermark_Caption_Str = GetIni("Data", "Watermark_Caption_Str", "SAMPLE", Ini_FileName)
                    Watermark_Caption_Alpha = GetIni("Data", "Watermark_Caption_Alpha", 128, Ini_FileName)
                    FC = Nothing

                Catch ex As Exception
                    ' Any read or conversion failure discards the partly loaded values, restores
                    ' every default and overwrites the file with them.
                    Setting_Syokika()
                    INI_Save_Load(True)
                End Try
            Else
                Setting_Syokika()
                INI_Save_Load(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every setting that INI_Save_Load handles. Here SaveFolderName takes desktop_path,
    ''' while the load fallback for that key is App_Path.
    ''' </summary>
    Public Sub Setting_Syokika()
        SaveFolderName = desktop_path
        SaveFileCName = "snapshot"
        optExport_Flg = 1
        Jpg_Quality_Flg = 85
        Moving_End_Flg = 1
        Capture_Delay_Flg = 0
        Capture_Minimum_Flg = 1
        Capture_Minimum_Width = 99
        Capture_Minimum_Height = 39
        PrinterSize_Flg = 1
        PrinterMove_Flg = 0
        PrinterNoOutput_Flg = 1
        PrinterNoDialog_Flg = 0

        ClipBoard_Poling_Span = 200

        Grid_Draw_Span = 20
        Grid_Draw_Bold = 2
        Grid_Trans_Point = 100
        Grid_Draw_Color = Color.FromArgb(160, 160, 160)
        Grid_Chk_Color_Span_Flg = 1
        Grid_Chk_Color_Span_Count = 5
        Grid_Chk_Color_Span_Bold = 1
        Grid_Label_Flg = 0
        Grid_Draw_Flg = 0

        snap_Date_Caption_Flg = 0
        snap_Date_Caption_Color = Color.Orange
        snap_Date_Caption_Font = New Font(Form1.Font.Name, 20)
        snap_Date_Format_Flg = 0
        snap_Date_Position_Flg = 3
        snap_Date_Position_Span = 5

        Watermark_Caption_Flg = 0
        Watermark_Caption_Color = Color.LightGray
        Watermark_Caption_Font = New Font(Form1.Font.Name, 50)
        Watermark_Caption_Str = "SAMPLE"
        Watermark_Caption_Alpha = 128
    End Sub
    ''' <summary>
    ''' Replaces a value outside Minimum..Maximum with Defalt_Value, then writes the result to the
    ''' object's Value. The three members are resolved by late binding, and if any access throws,
    ''' CheckValue still becomes Defalt_Value. With Nothing as the object, CheckValue is left as it
    ''' is. Example: range 1 to 100, CheckValue 500 and default 20 give CheckValue 20 and Value 20.
    ''' </summary>
    Public Sub Value_Overflow_Range_Check_Set(ByRef CheckValue As Integer, ByVal Renge_Object As Object, ByVal Defalt_Value As Integer)
        Try
            If Renge_Object IsNot Nothing Then
                If CheckValue < Renge_Object.Minimum OrElse CheckValue > Renge_Object.Maximum Then
                    CheckValue = Defalt_Value
                End If
                Renge_Object.Value = CheckValue
            End If
        Catch ex As Exception
            CheckValue = Defalt_Value
        End Try
    End Sub

    ''' <summary>
    ''' Replaces each ASCII digit 0 to 9 with its full-width form and leaves all other characters
    ''' alone; 12:05 becomes １２:０５. A Nothing input throws inside the Try and is returned unchanged.
    ''' </summary>
    Public Function Zenkaku_Convert(ByVal Convert_Str As String) As String
        Try
            Convert_Str = Convert_Str.Replace("0", "０")
            Convert_Str = Convert_Str.Replace("1", "１")
            Convert_Str = Convert_Str.Replace("2", "２")
            Convert_Str = Convert_Str.Replace("3", "３")
            Convert_Str = Convert_Str.Replace("4", "４")
            Convert_Str = Convert_Str.Replace("5", "５")
            Convert_Str = Convert_Str.Replace("6", "６")
            Convert_Str = Convert_Str.Replace("7", "７")
            Convert_Str = Convert_Str.Replace("8", "８")
            Convert_Str = Convert_Str.Replace("9", "９")
        Catch ex As Exception

        End Try
        Return Convert_Str
    End Function


    ''' <summary>
    ''' These fields are set before frmInputBox is shown modally, and InputBox_Str is read back when
    ''' it closes.
    ''' </summary>
    Public InputBox_Str As String = ""
    Public InputBox_text As String = ""
    Public InputBox_title As String = ""
    Public InputBox_default_str As String = ""
    Public Function InputBox_Show(ByVal text As String, ByVal title As String, ByVal default_str As String) As String
        ' The result is cleared first, so the call returns an empty string unless something
        ' assigns InputBox_Str while the dialog is open.
        InputBox_Str = ""
        InputBox_text = text
        InputBox_title = title
        InputBox_default_str = default_str
        frmInputBox.ShowDialog()
        Return InputBox_Str
    End Function


End Module
