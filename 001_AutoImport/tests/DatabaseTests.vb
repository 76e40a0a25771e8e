Imports System.Data.SqlClient

''' <summary>
''' The jobs that reach the account database, through the SQL Server stand-in that build.sh starts
''' (SQL_SERVER, SQL_USER, SQL_PASSWORD; database account).
''' </summary>
Public Class DatabaseTests
    ''' <summary>
    ''' Each value is read from the environment when the test class is created; these three are
    ''' shared by the form setup in OpenConnected and the direct connection in AddAccount.
    ''' </summary>
    ReadOnly Server As String = Environment.GetEnvironmentVariable("SQL_SERVER")
    ReadOnly User As String = Environment.GetEnvironmentVariable("SQL_USER")
    ReadOnly Password As String = Environment.GetEnvironmentVariable("SQL_PASSWORD")

    Function OpenConnected() As Main
        Dim form = OpenMain()
        form.mainTab.SelectedTab = form.tabServer
        form.txtServer.Text = Server
        form.txtDatabase.Text = "account"
        form.txtUsename.Text = User
        form.txtPassword.Text = Password
        ' The save is clicked while tabServer is selected, so later clicks on the form's other
        ' buttons use these connection details.
        Click(form.btnSaveServerInfo)
        ' The form is left on tabPath, where callers then work txtAccount, btnKiemTra and btnNap.
        form.mainTab.SelectedTab = form.tabPath
        Return form
    End Function

    Function AddAccount(point As Integer, pointAdd As Integer) As String
        ' The name is "ai" plus the first 12 hex digits of a new GUID, 14 characters in all, so
        ' each call inserts its own row and repeated runs do not collide.
        Dim name = "ai" & Guid.NewGuid().ToString("N").Substring(0, 12)
        ' The connection is built from the environment, not from the form, so the row is inserted
        ' whatever the form has saved.
        Dim build As New SqlConnectionStringBuilder With {.DataSource = Server, .InitialCatalog = "account", .UserID = User, .Password = Password}
        ' The parameters keep the name and balances out of the SQL text, and Using disposes the
        ' command and connection even when ExecuteNonQuery throws.
        Using cn As New SqlConnection(build.ToString), cmd As New SqlCommand("INSERT INTO Account_Habitus (cAccName, nExtPoint, nExtPointAdd) VALUES (@ten, @xu, @xuadd)", cn)
            cmd.Parameters.AddWithValue("@ten", name)
            cmd.Parameters.AddWithValue("@xu", point)
            cmd.Parameters.AddWithValue("@xuadd", pointAdd)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        Return name
    End Function

    <Fact>
    Public Sub CheckConnectionTellsSuccessAndFailure()
        Dim form = OpenConnected()
        form.mainTab.SelectedTab = form.tabServer
        Assert.Equal("Kết nối Server thành công !", Click(form.btnCheckConnect))
        form.txtPassword.Text = "wrong"
        Assert.Equal("Kết nối Server thất bại !", Click(form.btnCheckConnect))
        For Each box In {form.txtServer, form.txtDatabase, form.txtUsename, form.txtPassword}
            box.Text = ""
        Next
        ' Even with all four boxes emptied, the expected text matches the first check, not the
        ' failure text.
        Assert.Equal("Kết nối Server thành công !", Click(form.btnCheckConnect))
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub LookUpShowsBalancesOrWarns()
        Dim form = OpenConnected()
        Assert.Equal("", Click(form.btnKiemTra))
        Assert.True(form.txtAccount.Enabled)
        form.txtAccount.Text = "nobody"
        Assert.Equal("Tài khoản không tồn tại ! Kiểm tra lại đi mày !", Click(form.btnKiemTra))
        Assert.False(form.btnNap.Enabled)
        ' The balances are inserted as nExtPoint 10 and nExtPointAdd 20, which the lookup must
        ' show in nPoint and nPointAdd.
        form.txtAccount.Text = AddAccount(10, 20)
        Assert.Equal("", Click(form.btnKiemTra))
        Assert.Equal({"10", "20"}, {form.nPoint.Text, form.nPointAdd.Text})
        Assert.True(form.btnNap.Enabled)
        Assert.False(form.txtAccount.Enabled)
        ' Button1 returns the form to lookup mode, so btnKiemTra can be clicked again.
        Click(form.Button1)
        form.mainTab.SelectedTab = form.tabServer
        form.txtPassword.Text = "wrong"
        ' Saving the wrong password is what makes the next lookup fail to connect.
        Click(form.btnSaveServerInfo)
        form.mainTab.SelectedTab = form.tabPath
        Assert.Equal("Không thể kết nối đến sql kìa mày !", Click(form.btnKiemTra))
        Assert.False(form.btnNap.Enabled)
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub TopUpAddsToReserveBalance()
        Dim form = OpenConnected()
        form.txtAccount.Text = AddAccount(10, 20)
        Click(form.btnKiemTra)
        form.txtPoint.Text = "5"
        Assert.Equal("", Click(form.btnNap))
        ' Topping up 5 changes only the second balance, from 20 to 25, while the first stays at
        ' 10.
        Assert.Equal({"10", "25"}, {form.nPoint.Text, form.nPointAdd.Text})
        Assert.True(form.btnKiemTra.Enabled)
        CloseMain(form)
    End Sub

    <Fact>
    Public Sub QueriesRaiseDatabaseErrors()
        ' The form is opened and connected first because XuLy works through the form's default
        ' instance.
        Dim form = OpenConnected()
        ' A failing query must reach the caller as a SqlException rather than being absorbed.
        Assert.ThrowsAny(Of SqlException)(Function() XuLy.ExcuteQuery("SELECT nope FROM Missing", CommandType.Text))
        Assert.ThrowsAny(Of SqlException)(Function() XuLy.ExecuteScalar("SELECT nope FROM Missing", CommandType.Text))
        CloseMain(form)
    End Sub
End Class
