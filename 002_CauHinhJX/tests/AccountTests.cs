/*
 * These tests drive the account tab of the form through the FormTest helpers, then check the grid
 * and text boxes against direct queries on the "account" database. The constructor fills the
 * connection boxes from three environment variables, and the Sql helper reads those same values,
 * so the form and the checks always reach one server. Create registers a fresh randomly named
 * account through the form for each test that needs one. Nothing here clears the database between
 * tests, so totals are read live instead of fixed.
 */
using System;
using System.Data.SqlClient;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using DevComponents.Editors;
using Xunit;

namespace CauHinhJX.Tests
{
    /// <summary>The Tài khoản tab against the SQL Server named by SQL_SERVER, SQL_USER and SQL_PASSWORD (database account).</summary>
    public class AccountTests : FormTest
    {
        /// <summary>
        /// Read once per run; an unset variable gives null, and the same values feed both the form
        /// and the Sql helper.
        /// </summary>
        static readonly string Server = Environment.GetEnvironmentVariable("SQL_SERVER"),
            User = Environment.GetEnvironmentVariable("SQL_USER"), Password = Environment.GetEnvironmentVariable("SQL_PASSWORD");

        public AccountTests()
        {
            // Runs before every test, so each new form copy starts pointed at the same server and
            // at the database the checks query.
            Type("cbServer", Server); Type("txtTenDangNhap", User); Type("txtPass", Password); Type("cbAccount", "account");
        }

        DataGridView Grid { get { return Get<DataGridView>("gvtaikhoan"); } }

        /// <summary>
        /// Opens a new connection on each call and returns the first column of the first row, or
        /// null when no row comes back.
        /// </summary>
        object Sql(string sql, string ten)
        {
            var cs = new SqlConnectionStringBuilder { DataSource = Server, InitialCatalog = "account", UserID = User, Password = Password };
            using (var cn = new SqlConnection(cs.ConnectionString))
            {
                // @ten is bound even when the statement does not use it, so callers with no name
                // pass "".
                var cmd = new SqlCommand(sql, cn);
                cmd.Parameters.AddWithValue("@ten", ten);
                cn.Open();
                return cmd.ExecuteScalar();
            }
        }

        string Create(string ten = null)
        {
            // With no name given, the name is "t" plus the first ten hex digits of a new GUID,
            // such as "t3f9a0c21be", so repeated runs on one database do not collide.
            ten = ten ?? "t" + Guid.NewGuid().ToString("N").Substring(0, 10);
            // The two passwords differ so the test of creation can tell which column holds which.
            Type("txtDKTenTaiKhoan", ten); Type("txtDKMK1", "mk1"); Type("txtDKMK2", "mk2"); Type("txtDKHoVaTen", "Người chơi");
            // An empty result means no message box appeared, which the test takes as success.
            Assert.Equal("", Click("cmdTaoTaiKhoan"));
            return ten;
        }

        /// <summary>
        /// Gives null when the name is not in the grid, which the delete test relies on.
        /// </summary>
        DataGridViewRow Row(string ten) { return Grid.Rows.Cast<DataGridViewRow>().FirstOrDefault(r => (string)r.Cells["cAccName"].Value == ten); }

        int Count(string table, string ten) { return Convert.ToInt32(Sql("SELECT COUNT(*) FROM " + table + " WHERE cAccName = @ten", ten)); }

        [Fact]
        public void LamTuoi_ListsThisMachinesIps()
        {
            Click("cmdLamTuoi");
            Assert.Contains("127.0.0.1", Get<ComboBox>("cbServer").Items.Cast<ComboItem>().Select(i => i.Text));
        }

        [Fact]
        public void LamTuoi1_ListsTheDatabasesForEitherVersion()
        {
            ComboBox cb = Get<ComboBox>("cbAccount");
            Click("rdSQL2"); Click("cmdLamTuoi1");
            Assert.Contains("account", cb.Items.Cast<ComboItem>().Select(i => i.Text.ToLower()));
            // Clearing between the two runs keeps the second check from passing on items left by
            // the first.
            cb.Items.Clear();
            Click("rdSQL1"); Click("cmdLamTuoi1");
            Assert.Contains("account", cb.Items.Cast<ComboItem>().Select(i => i.Text.ToLower()));
            // A wrong password must now produce a message box.
            Type("txtPass", Password + "x");
            Assert.NotEqual("", Click("cmdLamTuoi1"));
        }

        [Fact]
        public void Connect_LoadsTheListAndItsCounts()
        {
            // Marks the new account online so that the online count is at least one.
            Sql("UPDATE Account_Habitus SET bOnline = 1 WHERE cAccName = @ten", Create());
            // Unbinding first means the row count checked below can come only from this click.
            Grid.DataSource = null;
            Assert.Equal("", Click("cmdConnect"));
            int all = Convert.ToInt32(Sql("SELECT COUNT(*) FROM Account_Habitus", "")), online = Convert.ToInt32(Sql("SELECT COUNT(*) FROM Account_Habitus WHERE bOnline = 1", ""));
            Assert.Equal(3, Grid.Columns.Count);
            Assert.Equal(all, Grid.Rows.Count);
            // All three boxes are compared in one string, so a failure shows every value; with 12
            // accounts and 3 online the expected text is "12 3 9".
            Assert.Equal(all + " " + online + " " + (all - online), Text("txtTongSoTK") + " " + Text("txtTongSoTKOnline") + " " + Text("txtTongSoTKOff"));
            Type("txtPass", Password + "x");
            Assert.NotEqual("", Click("cmdConnect"));
        }

        [Fact]
        public void AddCion_AddsToThePickedAccount()
        {
            string ten = Create();
            // OnCellClick is protected, so it is called through reflection to raise CellClick on
            // column 1 of the new account's row.
            typeof(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(Grid, new object[] { new DataGridViewCellEventArgs(1, Row(ten).Index) });
            Assert.Equal(ten + " " + ten, Text("txtTenTaiKhoan") + " " + Text("txtDKTenTaiKhoan"));
            Assert.Equal(Sql("SELECT iid FROM Account_Habitus WHERE cAccName = @ten", ten).ToString(), Text("txtIDUser"));
            // "1x" is not a number and must give a message box; the later check for exactly 50
            // holds only because a new account's points start at 0.
            Type("txtCion", "1x");
            Assert.NotEqual("", Click("cmdAddCion"));
            Type("txtCion", "50");
            Click("cmdAddCion");
            Assert.Equal(50, Convert.ToInt32(Sql("SELECT nExtPoint FROM Account_Habitus WHERE cAccName = @ten", ten)));
            // The row is looked up again instead of being kept, so it is still found if the grid
            // was rebound after the click.
            Assert.Equal(50, Convert.ToInt32(Row(ten).Cells["nExtPoint"].Value));
        }

        [Fact]
        public void TaoTaiKhoan_CreatesOnceOnly()
        {
            var date = Get<DateTimePicker>("dateNgayHetHan");
            // The date is set before Create so that the new account takes it; the midnight time
            // part must also come back unchanged.
            date.Value = new DateTime(2031, 5, 6);
            string ten = Create();
            Assert.NotNull(Row(ten));
            Assert.Equal("mk1 mk2 Người chơi", string.Join(" ", new[] { "cPassWord", "cSecPassWord", "cRealName" }.Select(c => Sql("SELECT " + c + " FROM Account_Info WHERE cAccName = @ten", ten))));
            Assert.Equal(date.Value, Convert.ToDateTime(Sql("SELECT dEndDate FROM Account_Habitus WHERE cAccName = @ten", ten)));
            Type("txtDKTenTaiKhoan", ten);
            Assert.Contains(ten, Click("cmdTaoTaiKhoan"));
            // A second create with the same name must name it in a message box and still leave
            // exactly one row in each table (1 + 1).
            Assert.Equal(2, Count("Account_Info", ten) + Count("Account_Habitus", ten));
        }

        [Fact]
        public void XoaTaiKhoan_DeletesAfterYes()
        {
            string ten = Create();
            Click("cmdXoaTaiKhoan", DialogResult.No);
            Assert.Equal(2, Count("Account_Info", ten) + Count("Account_Habitus", ten));
            Click("cmdXoaTaiKhoan", DialogResult.Yes);
            Assert.Equal(0, Count("Account_Info", ten) + Count("Account_Habitus", ten));
            Assert.Null(Row(ten));
        }

        [Fact]
        public void GiaHan_SetsTheEndDate()
        {
            string ten = Create();
            // A non-midnight time is used so the check shows that the time part is stored along
            // with the date.
            Get<DateTimePicker>("dateGiaHang").Value = new DateTime(2032, 1, 2, 3, 4, 5);
            Click("cmdGiaHangTK");
            Assert.Equal(new DateTime(2032, 1, 2, 3, 4, 5), Convert.ToDateTime(Sql("SELECT dEndDate FROM Account_Habitus WHERE cAccName = @ten", ten)));
        }

        [Fact]
        public void TimKiem_ShowsMatchesThenAllAgain()
        {
            string ten = Create();
            // Characters 2 to 7 of the random name, such as "9a0c21" from "t3f9a0c21be", are
            // expected to match only this account, and Single fails on any other count.
            Type("txtTimKiemTK", ten.Substring(2, 6));
            Click("cmdTimKiemTK");
            Assert.Equal(ten, Grid.Rows.Cast<DataGridViewRow>().Single().Cells["cAccName"].Value);
            // Only the text is cleared, with no click, so the full list must come back from the
            // text change alone.
            Type("txtTimKiemTK", "");
            Assert.Equal(Convert.ToInt32(Sql("SELECT COUNT(*) FROM Account_Habitus", "")), Grid.Rows.Count);
        }
    }
}
