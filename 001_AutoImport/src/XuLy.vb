Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Globalization
Module XuLy

#Region "Disable button Close"
    <DllImportAttribute("user32", EntryPoint:="GetSystemMenu", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Function GetSystemMenu(ByVal hwnd As Integer, ByVal revert As Integer) As Integer
    End Function
    <DllImportAttribute("user32", EntryPoint:="EnableMenuItem", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Function EnableMenuItem(ByVal menu As Integer, ByVal ideEnableItem As Integer, ByVal enable As Integer) As Integer
    End Function

    Private Const SC_CLOSE As Integer = &HF060
    Private Const MF_BYCOMMAND As Integer = &H0
    Private Const MF_GRAYED As Integer = &H1
    Private Const MF_ENABLED As Integer = &H0

    ''' <summary>
    ''' Disable button Close
    ''' </summary>
    ''' <param name="form"></param>
    ''' <remarks></remarks>
    Public Sub Disable(ByVal form As Form)
        ' The second GetSystemMenu argument is 0 (FALSE), so it returns the window menu's handle
        ' for changes instead of resetting the menu. EnableMenuItem returns the item's previous
        ' state: 0 if it was enabled, 1 if it was grayed, -1 if SC_CLOSE is not on the menu. Only
        ' -1 raises an error.
        Select Case EnableMenuItem(GetSystemMenu(form.Handle.ToInt32, MF_BYCOMMAND), SC_CLOSE, MF_GRAYED)
            Case MF_ENABLED
            Case MF_GRAYED
            Case -1
                Throw New Exception("The Close menu item does not exist.")
        End Select
    End Sub
#End Region


    ''' <summary>
    ''' Check file existed
    ''' </summary>
    ''' <param name="_FilePath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckFile(ByVal _FilePath As String) As Boolean
        Dim Result As Boolean = False
        'Check file existed
        If System.IO.File.Exists(_FilePath) = True Then Result = True
        Return Result
    End Function

    ''' <summary>
    ''' Create file
    ''' </summary>
    ''' <param name="_FilePath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateFile(ByVal _FilePath As String) As Boolean
        Dim Result As Boolean = False
        'Check file existed
        If System.IO.File.Exists(_FilePath) = True Then
            Result = True
        Else 'crate file
            ' The stream is closed at once, leaving an empty file that other code can open.
            ' Returns True whether the file existed or was created. Errors from Create propagate.
            Dim File As System.IO.FileStream = System.IO.File.Create(_FilePath)
            File.Close()
            Result = True
        End If
        Return Result
    End Function


#Region "Connection and ADO.net command"
    ''' <summary>
    ''' Hàm kiểm tra kết nối với database
    ''' </summary>
    ''' <param name="_Server"></param>
    ''' <param name="_database"></param>
    ''' <param name="_username"></param>
    ''' <param name="_pass"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function TestKetNoi(ByVal _Server As String, ByVal _database As String, ByVal _username As String, ByVal _pass As String) As Boolean
        Dim ketnoi As SqlConnection
        Dim Result As Boolean = False
        Dim build As New SqlConnectionStringBuilder
        build.DataSource = _Server
        build.InitialCatalog = _database
        build.UserID = _username
        build.Password = _pass
        ' Uses SQL Server authentication with the given user and password. Any failure to open
        ' returns False instead of raising.
        ketnoi = New SqlConnection(build.ToString)
        Try
            ketnoi.Open()
            Result = True
        Catch ex As Exception
            Result = False
        Finally
            If ketnoi.State = ConnectionState.Open Then ketnoi.Close()
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Get connection to database
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetConnetionString() As String
        Dim build As New SqlConnectionStringBuilder
        ' The settings are read from Main on every call, so changed values apply to the next
        ' connection.
        build.DataSource = Main.Server
        build.InitialCatalog = Main.Database
        build.UserID = Main.Username
        build.Password = Main.Password
        Return build.ToString
    End Function
    ''' <summary>
    ''' Lấy dữ liệu bảng với câu lệnh sql
    ''' </summary>
    ''' <param name="sqlString"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateDatatable(ByVal sqlString As String) As DataTable
        Dim ketnoi As SqlConnection
        Dim Result As New DataTable
        ketnoi = New SqlConnection(GetConnetionString)
        Try
            If ketnoi.State = ConnectionState.Closed Then ketnoi.Open()
            Dim ds As New DataSet
            Dim adapter As New SqlDataAdapter
            Dim Command As New SqlCommand(sqlString, ketnoi)
            adapter.SelectCommand = Command
            ' A failure raises to the caller, so it is not taken for a query with no rows.
            adapter.Fill(ds, "table")
            Result = ds.Tables("table")
        Finally
            If ketnoi.State = ConnectionState.Open Then ketnoi.Close()
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Thực hiện insert, update, delete, create
    ''' </summary>
    ''' <param name="sqlQuery"></param>
    ''' <param name="commandtype"></param>
    ''' <param name="pars"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExcuteNonQuery(ByVal sqlQuery As String, ByVal commandtype As CommandType, ByVal ParamArray pars() As Object) As Boolean
        Dim connect As New SqlConnection(GetConnetionString)
        Try
            If connect.State = ConnectionState.Closed Then connect.Open()
            Dim cmd As New SqlCommand(sqlQuery, connect)
            cmd.CommandType = commandtype
            Dim i As Integer
            ' pars is read as name/value pairs: index 0 is a parameter name and index 1 its value,
            ' and so on. An odd count fails on the last name, and that error is caught like any
            ' other.
            For i = 0 To pars.Length - 1 Step 2
                Dim sqlparam As New SqlParameter(pars(i).ToString, pars(i + 1))
                cmd.Parameters.Add(sqlparam)
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Returns True only if the command ran without an exception. Failures are reported
            ' only as False.
            Return False
        Finally
            If connect.State = ConnectionState.Open Then connect.Close()
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Lấy dữ liệu
    ''' </summary>
    ''' <param name="sqlQuery"></param>
    ''' <param name="commandtype"></param>
    ''' <param name="pars"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExcuteQuery(ByVal sqlQuery As String, ByVal commandtype As CommandType, ByVal ParamArray pars() As Object) As DataSet
        Dim connect As New SqlConnection(GetConnetionString)
        Dim dssource As New DataSet
        Try
            If connect.State = ConnectionState.Closed Then connect.Open()
            Dim cmd As New SqlCommand(sqlQuery, connect)
            cmd.CommandType = commandtype
            Dim i As Integer
            For i = 0 To pars.Length - 1 Step 2
                Dim sqlparam As New SqlParameter(pars(i).ToString, pars(i + 1))
                cmd.Parameters.Add(sqlparam)
            Next
            Dim data As New SqlDataAdapter
            data.SelectCommand = cmd
            ' A failure raises to the caller, so it is not taken for an empty DataSet.
            data.Fill(dssource)
        Finally
            If connect.State = ConnectionState.Open Then connect.Close()
        End Try

        Return dssource
    End Function


    ''' <summary>
    ''' Lấy dữ liệu trả về 1 giá trị
    ''' </summary>
    ''' <param name="sqlQuery"></param>
    ''' <param name="commandtype"></param>
    ''' <param name="pars"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteScalar(ByVal sqlQuery As String, ByVal commandtype As CommandType, ByVal ParamArray pars() As Object) As Object
        Dim connect As New SqlConnection(GetConnetionString)
        Dim obj As Object = Nothing
        Try
            If connect.State = ConnectionState.Closed Then connect.Open()
            Dim cmd As New SqlCommand(sqlQuery, connect)
            cmd.CommandType = commandtype
            Dim i As Integer
            For i = 0 To pars.Length - 1 Step 2
                Dim sqlparam As New SqlParameter(pars(i).ToString, pars(i + 1))
                cmd.Parameters.Add(sqlparam)
            Next
            ' Returns Nothing when the query yields no rows; a failure raises to the caller.
            obj = cmd.ExecuteScalar
        Finally
            If connect.State = ConnectionState.Open Then connect.Close()
        End Try
        Return obj
    End Function

#End Region


    ''' <summary>
    ''' Tạo table từ file Attlog.dat
    ''' </summary>
    ''' <param name="_File"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateTableFromFile(ByVal _File As String) As DataTable
        Dim Result As New DataTable
        'Tạo mảng dữ liệu dạng 1
        Result.Columns.Add("barcode", Type.GetType("System.String"))
        Result.Columns.Add("ngay_cong", Type.GetType("System.DateTime"))
        Result.Columns.Add("gio", Type.GetType("System.String"))
        'Đọc file
        Dim reader As New System.IO.StreamReader(_File)
        Dim buffer() As String
        Dim row As DataRow
        Dim temp As String = ""
        'Chuyển sang Mảng dạng 2
        Try
            While reader.EndOfStream = False
                Dim line = reader.ReadLine
                'Tạo mảng dạng 2 bao gồm các cột
                buffer = Split(line, vbTab)
                ' Lines with fewer than 4 tab-separated fields are skipped. Field 0 is never read.
                ' Field 1 is the date, field 2 the time and field 3 the badge code.
                If buffer.Length >= 4 Then
                    row = Result.NewRow
                    temp = Replace(buffer(1), "-", "/")
                    ' Dashes become slashes before parsing, so "05-03-2024" and "05/03/2024" both
                    ' parse. Any other layout, or an invalid day, throws FormatException.
                    row("ngay_cong") = DateTime.ParseExact(temp, "dd/MM/yyyy", CultureInfo.InvariantCulture)
                    ' Keeps hours and minutes only: "08:15:30" becomes "08:15".
                    row("gio") = Left(buffer(2), 5)
                    ' All apostrophes are removed: "'00123" becomes "00123".
                    row("barcode") = Replace(buffer(3), "'", "")
                    Result.Rows.Add(row)
                End If
            End While
        Finally
            reader.Close()
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Cấm nhập text
    ''' </summary>
    ''' <param name="KCode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LostKey(ByVal KCode As String) As Boolean
        Dim Result As Boolean
        ' Returns False, meaning the key is allowed, only for codes 48–57 (digits 0–9) and 8
        ' (Backspace). Every other code returns True.
        If (KCode >= 48 And KCode <= 57) Or KCode = 8 Then
            Result = False
        Else
            Result = True
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Read file text
    ''' </summary>
    ''' <param name="_FilePath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadFile(ByVal _FilePath As String) As String()
        ' Main.CloseFile runs before reading. ReadFile does not reopen afterwards, but WriteFile
        ' calls Main.OpenFile once the write succeeds.
        Main.CloseFile()
        Return IO.File.ReadAllLines(_FilePath)
    End Function

    ''' <summary>
    ''' Ghi vào file
    ''' </summary>
    ''' <param name="_FilePath"></param>
    ''' <param name="Descition"></param>
    ''' <remarks></remarks>
    Public Sub WriteFile(ByVal _FilePath As String, ByVal Descition() As String)
        Main.CloseFile()
        System.IO.File.WriteAllLines(_FilePath, Descition)
        Main.OpenFile()
    End Sub

    Public Function Decode1(ByVal src As String, ByVal FStr As String) As String
        'Strings function: Decode string with password is FStr
        'Input: + src  : Strings need to decode
        '       + FStr : password
        Dim i As Integer
        Dim k As Integer
        Dim temp As String
        temp = ""                             'Temp string
        k = 1                                 'k trace run in FStr string
        For i = 1 To Len(src)
            ' The key repeats through FStr: with a 3-character key, k runs 1,2,3,1,2,... Decode1
            ' adds the key code and EnCode1 subtracts it, so EnCode1 then Decode1 with the same
            ' key gives back the source. For 'a' (97) and key 'A' (65), EnCode1 gives Chr(32). An
            ' empty FStr makes Asc raise an error.
            temp = temp & Chr(Asc(Mid$(src, i, 1)) + Asc(Mid$(FStr, k, 1)))
            k = IIf(k = Len(FStr), 1, k + 1)
        Next i
        Decode1 = temp
    End Function
    Public Function EnCode1(ByVal src As String, ByVal FStr As String) As String
        'Strings function: Encode string with password is FStr
        'Input: + src  : Strings need to encode
        '       + FStr : password
        Dim i As Integer
        Dim k As Integer
        Dim temp As String
        temp = ""                             'Temp string
        k = 1                                 'k trace run in FStr string
        For i = 1 To Len(src)
            temp = temp & Chr(Asc(Mid$(src, i, 1)) - Asc(Mid$(FStr, k, 1)))
            k = IIf(k = Len(FStr), 1, k + 1)
        Next i
        EnCode1 = temp
    End Function
    Public Function Decode(ByVal src As String, ByVal v As Integer) As String
        'Strings function: Decode string with shift value v
        'Input: + src  : Strings need to decode
        '       + v    : shift value

        Dim dau As Boolean
        Dim i As Integer
        Dim temp As String
        temp = ""                             'Temp string
        dau = False
        For i = 1 To Len(src)
            ' dau is never changed here, so Decode always shifts each character down by v. It
            ' undoes EnCode with the same v.
            temp = temp & Chr(Asc(Mid$(src, i, 1)) + IIf(dau, v, -v))
        Next i
        Decode = temp
    End Function
    Public Function EnCode(ByVal src As String, ByVal v As Integer) As String
        'Strings function: Encode string with shift value v
        'Input: + src  : Strings need to encode
        '       + v    : shift value
        Dim dau As Boolean
        Dim i As Integer
        Dim temp As String
        temp = ""                             'Temp string
        dau = True
        For i = 1 To Len(src)
            ' dau is always True here, so every character shifts up by v: with v = 3, "A" (65)
            ' becomes "D" (68).
            temp = temp & Chr(Asc(Mid$(src, i, 1)) + IIf(dau, v, -v))
        Next i
        EnCode = temp
    End Function
End Module
