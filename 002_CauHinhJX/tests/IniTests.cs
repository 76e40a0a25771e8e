using System;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace CauHinhJX.Tests
{
    public class IniTests : FormTest
    {
        [Fact]
        public void DocFile_FillsEveryTab()
        {
            // Overwriting the file with values unlike the copy's shows that the boxes really come
            // from the read.
            File.WriteAllText("Database.ini", "[Database]\nServerName=sv\nPort=1434\nDatabase=acc\nUserName=u\nPassword=p\n");
            Click("cmdRead");
            Assert.Equal("sv 1434 acc u p", string.Join(" ", new[] { "txtTenServer", "txtCong", "txtTenCSDL", "txtTenNguoiDung", "txtMatKhau" }.Select(Text)));
            Assert.Equal("127.0.0.1 5632 127.0.0.1 5001 127.0.0.1 5003 127.0.0.1 5004 127.0.0.1 5005 127.0.0.1 6666 1000 10", string.Join(" ", new[] {
                "txtIP", "txtCongSVCFG", "txtIPDB", "txtPortDB", "txtTransferIP", "txtTransferPort", "txtChatIP", "txtChatPort",
                "txtIPTong", "txtPortTong", "txtGameServerIP", "txtGameServerPort", "txtOverloadIP", "txtOverLoadPort" }.Select(Text)));
            Assert.Equal("127.0.0.1 100 1024 30 127.0.0.1 101 1025 31 127.0.0.1 102 1026 32", string.Join(" ", new[] {
                "txtRootIP", "txtRootfreebuffer", "txtRootbuffersize", "txtRootretryinterval",
                "txtGetewayIP", "txtGetewayfreebuffer", "txtGatewaybuffersize", "txtGatewayretryinterval",
                "txtDbroleIP", "txtDbrolefreebuffer", "txtDbrolebuffersize", "txtDbroleretryinterval" }.Select(Text)));
            // The names are built as "txt" + section + key, such as txtRelayplayercnt, giving 16
            // boxes in section order.
            Assert.Equal("503 13 1027 33 504 14 1028 34 505 15 1029 35 506 16 1030 36", string.Join(" ", new[] { "Relay", "Host", "Chat", "Tong" }
                .SelectMany(s => new[] { "playercnt", "precision", "freebuffer", "buffersize" }.Select(k => Text("txt" + s + k)))));
            Assert.Equal(Ini("Bishop.ini"), Text("richTextBox1"));
            Assert.Equal("bishop 123456 s3relay 123456 server.sh 127.0.0.1 00-00-00-00-00-00", string.Join(" ", new[] {
                "txtBishopAcc", "txtPassBishop", "txtS3relayAcc", "txtPassS3relay", "txtPathSV", "txtIPSV", "txtMACSV" }.Select(Text)));
        }

        [Fact]
        public void Database_EachChangeButtonWritesItsKey()
        {
            Type("txtChagSVDB", "sv2");
            // OnKeyPress is protected, so Enter is simulated through reflection; the test expects
            // Enter alone to apply the server name, with no button.
            Get<TextBox>("txtChagSVDB").GetType().GetMethod("OnKeyPress", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance)
                .Invoke(Get<TextBox>("txtChagSVDB"), new object[] { new KeyPressEventArgs('\r') });
            Assert.Equal("sv2", Text("txtTenServer"));
            Type("txtChagCSDLDB", "db2"); Click("cmdThayDoiTenCSDL");
            Type("txtChagUserDB", "u2"); Click("cmdThayDoiUserDB");
            Type("txtChagPassDB", "p2"); Click("cmdThayDoiPassDB");
            // The port keeps the file's 1433 while the other four come from the change boxes.
            Assert.Equal("sv2 1433 db2 u2 p2", string.Join(" ", new[] { "txtTenServer", "txtCong", "txtTenCSDL", "txtTenNguoiDung", "txtMatKhau" }.Select(Text)));
            // A Contains check with "\n" expects LF line ends and these keys written in this
            // order.
            Assert.Contains("ServerName=sv2\nPort=1433\nDatabase=db2\nUserName=u2\nPassword=p2", Ini("Database.ini"));
        }

        [Fact]
        public void Database_SaveAllResetAndEmptyBoxesWriteNothing()
        {
            Type("txtChagSVDB", "sv3"); Type("txtChagUserDB", "u3"); Type("txtChagPassDB", "p3");
            Click("cmdLamLai");
            Assert.Equal("", Text("txtChagSVDB") + Text("txtChagCSDLDB") + Text("txtChagUserDB") + Text("txtChagPassDB"));
            string before = Ini("Database.ini");
            Click("cmdSaveDatabase");
            Click("cmdThayDoiDB");
            // With every change box empty, both save buttons must leave the file identical.
            Assert.Equal(before, Ini("Database.ini"));
            Type("txtChagSVDB", "sv3"); Type("txtChagPassDB", "p3");
            Click("cmdSaveDatabase");
            // Only the filled boxes change; Database and UserName keep the file's values.
            Assert.Contains("ServerName=sv3\nPort=1433\nDatabase=account\nUserName=sa\nPassword=p3", Ini("Database.ini"));
            Assert.Equal("sv3", Text("txtTenServer"));
        }

        [Fact]
        public void ServerCfg_PicksAnIpAndSavesItToEverySection()
        {
            File.WriteAllText("ServerCfg.ini", Ini("ServerCfg.ini").Replace("127.0.0.1", "0.0.0.0"));
            string before = Ini("ServerCfg.ini");
            // Saving before any IP is picked must show a message box and leave the file untouched.
            Assert.NotEqual("", Click("cmdLuuLaiIPCfgSV"));
            Assert.Equal(before, Ini("ServerCfg.ini"));
            Click("cmdChon");
            ListBox list = Get<ListBox>("listIPSVCFG");
            Assert.Contains("127.0.0.1", list.Items.Cast<string>());
            list.SelectedIndex = list.Items.Count - 1;
            string ip = (string)list.SelectedItem;
            Assert.Equal(ip, Text("txtIPAddressSVCFG"));
            Assert.Equal("", Click("cmdLuuLaiIPCfgSV"));
            // Six lines of exactly "IP=" plus the IP means six sections got the address.
            Assert.Equal(6, Ini("ServerCfg.ini").Split('\n').Count(l => l == "IP=" + ip));
            Assert.Contains("MaxPlayer=1000", Ini("ServerCfg.ini"));
            Assert.Equal(ip, Text("txtGameServerIP"));
        }

        [Fact]
        public void Relay_SavesThePickedIpToRootGatewayDbrole()
        {
            File.WriteAllText("Relay_config.ini", Ini("Relay_config.ini").Replace("127.0.0.1", "0.0.0.0"));
            Click("cmdChonIPRelay");
            ListBox list = Get<ListBox>("listIPRelay");
            list.SelectedIndex = list.Items.Count - 1;
            Click("cmdLuurelay_config");
            // Relay has three sections that take the IP, so three lines are expected.
            Assert.Equal(3, Ini("Relay_config.ini").Split('\n').Count(l => l == "IP=" + list.SelectedItem));
            Assert.Equal(list.SelectedItem, Text("txtDbroleIP"));
        }

        [Fact]
        public void Bishop_SavesTheText()
        {
            Type("richTextBox1", "[Bishop]\nIP=localhost\n");
            Click("cmdLuuLai");
            // Exact equality means the text is written as it is, with no line ends added or
            // changed.
            Assert.Equal("[Bishop]\nIP=localhost\n", Ini("Bishop.ini"));
        }

        [Fact]
        public void StartupCfg_SavesAndResetsBishopS3relayServer()
        {
            Type("txtChagAccST", "b2"); Type("txtChagPassBishop", "bp2"); Click("cmdLuuSTBishop");
            Type("txtChagS3relayAcc", "s2"); Click("cmdLuuS3relay");
            Type("txtPath", "run.sh"); Type("txtMAC1", "AA-BB"); Click("buttonX3");
            Assert.Equal("b2 bp2 s2 123456 run.sh 127.0.0.1 AA-BB", string.Join(" ", new[] {
                "txtBishopAcc", "txtPassBishop", "txtS3relayAcc", "txtPassS3relay", "txtPathSV", "txtIPSV", "txtMACSV" }.Select(Text)));
            // The S3relay password stays 123456 because its change box was left empty.
            Assert.Contains("[Bishop]\nAccount=b2\nPassword=bp2\n[S3relay]\nAccount=s2\nPassword=123456\n[Server]\nPath=run.sh\nIP=127.0.0.1\nMAC=AA-BB", Ini("StartupCfg.ini"));
            Click("cmdLamLaiBishopST"); Click("cmdLamLaiS3relay"); Click("buttonX2");
            // The MAC boxes are included, so the three reset buttons must together clear them too.
            Assert.Equal("", string.Concat(new[] { "txtChagAccST", "txtChagPassBishop", "txtChagS3relayAcc", "txtChagPassS3relay", "txtPath", "txtMAC", "txtMAC1" }.Select(Text)));
        }

        [Fact]
        public void StartupCfg_PicksIpAndMac()
        {
            NetworkInterface[] cards = NetworkInterface.GetAllNetworkInterfaces();
            // The expected list is computed independently: the IPv4 addresses of every interface,
            // in enumeration order.
            string[] ips = cards.SelectMany(n => n.GetIPProperties().UnicastAddresses).Select(a => a.Address)
                .Where(a => a.AddressFamily == AddressFamily.InterNetwork).Select(a => a.ToString()).ToArray();
            // MACs come only from non-loopback interfaces, hyphen-separated hex, skipping empty
            // addresses.
            string[] macs = cards.Where(n => n.NetworkInterfaceType != NetworkInterfaceType.Loopback)
                .Select(n => BitConverter.ToString(n.GetPhysicalAddress().GetAddressBytes())).Where(m => m != "").ToArray();
            ListBox list = Get<ListBox>("listIP");
            Click("buttonX1");
            Assert.Equal(ips, list.Items.Cast<string>());
            list.SelectedItem = "127.0.0.1";
            Assert.Equal("127.0.0.1", Text("txtMAC"));
            Click("cmdGetMAC");
            Assert.Equal(macs, list.Items.Cast<string>());
            // The guard covers a machine with no MAC, where the box is expected to be "".
            if (macs.Length > 0) list.SelectedIndex = 0;
            Assert.Equal(macs.FirstOrDefault() ?? "", Text("txtMAC1"));
            // Picking a MAC must not overwrite the IP chosen before it.
            Assert.Equal("127.0.0.1", Text("txtMAC"));
            Click("buttonX4");
            // buttonX4 is expected to fill in the first non-loopback IPv4, or "" if there is none.
            Assert.Equal(ips.FirstOrDefault(ip => ip != "127.0.0.1") ?? "", Text("txtMAC"));
        }

        [Fact]
        public void ChayServer_StartsTheServerProgram()
        {
            Assert.Equal("", Click("cmdChayServer"));
            // The program runs separately, so the test polls for its log for up to 50 × 100 ms = 5
            // s.
            for (int i = 0; i < 50 && !File.Exists("server.log"); i++) Thread.Sleep(100);
            Assert.Contains("server started", Ini("server.log"));
            File.Delete("server.sh");
            // With the script gone, the message box must name it.
            Assert.Contains("server.sh", Click("cmdChayServer"));
        }

        [Fact]
        public void Thoat_ClosesTheForm()
        {
            Click("cmdThoat");
            // Close disposes the form, which is why Dispose in FormTest checks IsDisposed first.
            Assert.True(Form.IsDisposed);
        }
    }
}
