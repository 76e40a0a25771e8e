' Windows form that keeps SQL Server connection settings in an encoded Config.ini beside the
' executable and uses them to look up and raise an account's point values in the Account_Habitus
' table. On load the settings file is created blank if missing, then read into the fields and text
' boxes, and kept open through Filestream. Saving rewrites the file and reads it back the same
' way. Account work switches between two modes through RefeshControl: a name is checked first,
' which enables the top-up box, and each top-up or Button1 click returns the form to checking.
Imports System.Data.SqlClient
Public Class Main

#Region "---------------------------Khai bao bien------------------------------------------"
    Dim TimeLeft As Integer = -1
    Dim h As Integer = 0
    Dim m As Integer = 0
    Dim D As TimeSpan
    Dim N As TimeSpan
    Public Server As String = ""
    Public Database As String = ""
    Public Username As String = ""
    Public Password As String = ""
    Public UserPass As String = ""
    Public Filestream As System.IO.FileStream
    ''' <summary>
    ''' Settings path, fixed to the folder the executable starts from; every read and write below
    ''' goes through it.
    ''' </summary>
    Dim ConfigFile As String = Application.StartupPath & "\Config.ini"

#End Region

#Region "---------------------------Cac su kien--------------------------------------------"
    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Writes the values currently held in the public fields, not the text boxes, then reloads
    ''' them.
    ''' </summary>
    Private Sub btnSavePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not XuLy.CheckFile(ConfigFile) Then
            XuLy.CreateFile(ConfigFile)
        End If
        Dim temp(8) As String
        temp(0) = "[Server]"
        ' Each value line is passed through XuLy.Decode with key 31, and ReadValue reverses it
        ' with XuLy.EnCode and the same key, so both sides must change together. Server and
        ' database are lowercased here and uppercased on reading.
        temp(1) = XuLy.Decode(Server.ToLower, 31)
        temp(2) = "[Database]"
        temp(3) = XuLy.Decode(Database.ToLower, 31)
        temp(4) = "[Username]"
        temp(5) = XuLy.Decode(Username, 31)
        temp(6) = "[Password]"
        temp(7) = XuLy.Decode(Password, 31)
        XuLy.WriteFile(ConfigFile, temp)
        ReadValue()
        OpenFile()
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' First run only: writes the header lines with empty values so ReadValue finds every
        ' section.
        If Not XuLy.CheckFile(ConfigFile) Then
            XuLy.CreateFile(ConfigFile)
            Dim temp(8) As String
            temp(0) = "[Server]"
            temp(1) = ""
            temp(2) = "[Database]"
            temp(3) = ""
            temp(4) = "[Username]"
            temp(5) = ""
            temp(6) = "[Password]"
            temp(7) = ""
            XuLy.WriteFile(ConfigFile, temp)
        End If
        ReadValue()
        OpenFile()
    End Sub

    Public Sub ReadValue()
        Dim temp() As String = XuLy.ReadFile(ConfigFile)
        For i As Integer = 0 To temp.Length - 1
            ' A value is taken only if at least one more line follows it: with 8 lines, [Server]
            ' at i = 0 passes because 7 > 1, while [Password] at i = 6 fails because 7 > 7 is
            ' false. A missing header leaves its field and box unchanged.
            If temp(i).Trim = "[Server]" AndAlso temp.Length - 1 > i + 1 Then
                Me.Server = XuLy.EnCode(temp(i + 1), 31).ToUpper
                txtServer.Text = XuLy.EnCode(temp(i + 1), 31).ToUpper
            End If
            If temp(i).Trim = "[Database]" AndAlso temp.Length - 1 > i + 1 Then
                Me.Database = XuLy.EnCode(temp(i + 1), 31).ToUpper
                txtDatabase.Text = XuLy.EnCode(temp(i + 1), 31).ToUpper
            End If
            If temp(i).Trim = "[Username]" AndAlso temp.Length - 1 > i + 1 Then
                Me.Username = XuLy.EnCode(temp(i + 1), 31)
                txtUsename.Text = XuLy.EnCode(temp(i + 1), 31)
            End If
            If temp(i).Trim = "[Password]" AndAlso temp.Length - 1 > i + 1 Then
                Me.Password = XuLy.EnCode(temp(i + 1), 31)
                txtPassword.Text = XuLy.EnCode(temp(i + 1), 31)
            End If

        Next
        ' Callers also call OpenFile after this, so it runs twice per load or save.
        OpenFile()
    End Sub

    Private Sub btnSaveServerInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveServerInfo.Click
        If Not XuLy.CheckFile(ConfigFile) Then
            XuLy.CreateFile(ConfigFile)
        End If
        Dim temp(8) As String
        temp(0) = "[Server]"
        temp(1) = XuLy.Decode(txtServer.Text.Trim.ToLower, 31)
        temp(2) = "[Database]"
        temp(3) = XuLy.Decode(txtDatabase.Text.Trim.ToLower, 31)
        temp(4) = "[Username]"
        temp(5) = XuLy.Decode(txtUsename.Text.Trim, 31)
        temp(6) = "[Password]"
        temp(7) = XuLy.Decode(txtPassword.Text.Trim, 31)
        XuLy.WriteFile(ConfigFile, temp)
        ReadValue()
        OpenFile()
    End Sub

    Private Sub btnCheckConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckConnect.Click
        Dim BIsConnect As Boolean = False
        ' All four boxes empty means the last loaded settings are tested; any text at all means
        ' the boxes are tested as typed, even if some are blank.
        If txtServer.Text.Trim = "" And txtUsename.Text.Trim = "" And txtDatabase.Text.Trim = "" And txtPassword.Text.Trim = "" Then
            BIsConnect = XuLy.TestKetNoi(Me.Server, Me.Database, Me.Username, Me.Password)
        Else
            BIsConnect = XuLy.TestKetNoi(txtServer.Text.Trim, txtDatabase.Text.Trim, txtUsename.Text.Trim, txtPassword.Text.Trim)
        End If
        If BIsConnect Then
            MessageBox.Show("Kết nối Server thành công !", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Kết nối Server thất bại !", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Holds the settings file open in Filestream until CloseFile. File.Open with only a mode
    ''' shares nothing, so a second call while a stream is held throws, and that error, like a
    ''' missing file, is swallowed and leaves Filestream as it was.
    ''' </summary>
    Public Sub OpenFile()
        Try
            Me.Filestream = System.IO.File.Open(Me.ConfigFile, IO.FileMode.Open)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub CloseFile()
        Try
            Me.Filestream.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnKiemTra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKiemTra.Click
        If txtAccount.Text.Trim = "" Then
            RefeshControl(False)
            Exit Sub
        End If
        ' Single quotes are doubled so the typed name stays inside the SQL string literal.
        Dim strSELECT As String = "SELECT ah.nExtPoint,ah.nExtPointAdd FROM Account_Habitus ah WHERE ah.cAccName ='" & txtAccount.Text.Trim.Replace("'", "''") & "'"
        Dim data As New DataTable
        Try
            ' Any failure here, including a bad query, is reported as a connection failure and
            ' keeps the form in lookup mode.
            data = XuLy.CreateDatatable(strSELECT)
        Catch ex As Exception
            MessageBox.Show("Không thể kết nối đến sql kìa mày !", "Chết mày chưa :", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            RefeshControl(False)
            Exit Sub
        End Try
        If data.Rows.Count <= 0 Then
            MessageBox.Show("Tài khoản không tồn tại ! Kiểm tra lại đi mày !", "LorbeNix Nói :", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            RefeshControl(False)
            Exit Sub
        End If
        ' Only the first row is used if several accounts share the name.
        nPoint.Text = data.Rows(0).Item("nExtPoint").ToString
        nPointAdd.Text = data.Rows(0).Item("nExtPointAdd").ToString
        RefeshControl(True)
    End Sub

    Private Sub txtPoint_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPoint.KeyPress
        ' Setting Handled to True drops the typed character, so XuLy.LostKey decides which keys
        ' reach the box.
        e.Handled = XuLy.LostKey(Asc(e.KeyChar))
    End Sub

    Private Sub btnNap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNap.Click
        If txtPoint.Text.Trim = "" Then
            Exit Sub
        End If
        Dim nAdd As Long
        ' Anything not fitting a Long, such as text longer than 19 digits, is refused before any
        ' SQL is built.
        If Not Long.TryParse(txtPoint.Text.Trim, nAdd) Then
            MessageBox.Show("Nạp có lỗi ! Xin thử lại lần sau", "LorbeNix nói:", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RefeshControl(False)
            Exit Sub
        End If
        ' Only nExtPointAdd changes: for an input of 500 the statement adds 500 to the stored
        ' value. The number goes into the text unquoted, which is why it is parsed first.
        Dim strSQL As String = "UPDATE Account_Habitus SET nExtPointAdd = nExtPointAdd + " & nAdd.ToString & " WHERE cAccName='" & txtAccount.Text.Trim.Replace("'", "''") & "'"
        Try
            XuLy.ExcuteNonQuery(strSQL, CommandType.Text)
            ' Reads the row again so the labels show the values after the update rather than a
            ' computed sum.
            Dim strSELECT As String = "SELECT ah.nExtPoint,ah.nExtPointAdd FROM Account_Habitus ah WHERE ah.cAccName ='" & txtAccount.Text.Trim.Replace("'", "''") & "'"
            Dim data As New DataTable
            data = XuLy.CreateDatatable(strSELECT)
            nPoint.Text = data.Rows(0).Item("nExtPoint").ToString
            nPointAdd.Text = data.Rows(0).Item("nExtPointAdd").ToString
        Catch ex As Exception
            MessageBox.Show("Nạp có lỗi ! Xin thử lại lần sau", "LorbeNix nói:", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs whether or not the update succeeded, so every top-up needs a fresh account check.
        RefeshControl(False)
    End Sub
    ''' <summary>
    ''' True enables the top-up box and button and locks the account name; False does the reverse,
    ''' so the name can't change between checking and adding points.
    ''' </summary>
    Private Sub RefeshControl(ByVal bBool As Boolean)
        txtPoint.Enabled = bBool
        btnNap.Enabled = bBool
        txtAccount.Enabled = Not bBool
        btnKiemTra.Enabled = Not bBool
    End Sub

#End Region

#Region "---------------------------Cac ham-------------------------------------------------"

#End Region

    ''' <summary>
    ''' Cancels a checked account and returns to lookup mode without changing data.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RefeshControl(False)
    End Sub
End Class
