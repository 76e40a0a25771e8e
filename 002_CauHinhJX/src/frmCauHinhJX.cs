/*
 * A Windows Forms tool that shows and edits the settings of a server setup kept in five files in
 * the working directory: Database.ini, ServerCfg.ini, Relay_config.ini and StartupCfg.ini go
 * through IniFile, and Bishop.ini is handled as raw text. DocFile reloads every display label from
 * those files, and each save handler writes only the non-empty input boxes through GhiNeuCo, then
 * calls DocFile so the labels show what is now on disk. Local IPv4 and MAC addresses can be listed
 * and picked to fill inputs, and the saved server program can be started. The account tab builds a
 * SQL Server connection from its inputs and runs parameterized commands on Account_Info and
 * Account_Habitus. It lists, searches, creates and deletes accounts, adds points, changes end
 * dates, and reloads the grid after every change.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data.SqlClient;
using DevComponents.DotNetBar.Controls;
using DevComponents.DotNetBar;
using DevComponents.Editors;
using System.IO;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.Net;
using System.Net.NetworkInformation;
using System.Net.Sockets;

namespace CauHinhJX
{
    public partial class frmCauHinhJX : System.Windows.Forms.Form
    {

        /// <summary>
        /// The LabelX fields named txt… only display values read by DocFile, while the TextBoxX
        /// fields such as txtChag… hold the new values that the save buttons write.
        /// </summary>
        private DevComponents.DotNetBar.ButtonX cmdRead;
        private DevComponents.DotNetBar.LabelX labelX1;
        private DevComponents.DotNetBar.LabelX txtTenServer;
        private DevComponents.DotNetBar.LabelX txtCong;
        private DevComponents.DotNetBar.LabelX labelX3;
        private DevComponents.DotNetBar.LabelX labelX2;
        private DevComponents.DotNetBar.LabelX txtTenCSDL;
        private DevComponents.DotNetBar.LabelX labelX4;
        private DevComponents.DotNetBar.LabelX txtTenNguoiDung;
        private DevComponents.DotNetBar.LabelX labelX5;
        private DevComponents.DotNetBar.LabelX txtMatKhau;
        private DevComponents.DotNetBar.TabControl tabControl1;
        private DevComponents.DotNetBar.TabItem tabItem1;
        private DevComponents.DotNetBar.TabItem tabItem2;
        private DevComponents.DotNetBar.TabItem tabItem3;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel18;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel19;
        private DevComponents.DotNetBar.Controls.TextBoxX txtChagSVDB;
        private DevComponents.DotNetBar.ButtonX cmdThayDoiDB;
        private DevComponents.DotNetBar.ButtonX cmdLamLai;
        private DevComponents.DotNetBar.ButtonX cmdSaveDatabase;
        private DevComponents.DotNetBar.ButtonX cmdThayDoiTenCSDL;
        private DevComponents.DotNetBar.Controls.TextBoxX txtChagPassDB;
        private DevComponents.DotNetBar.ButtonX cmdThayDoiUserDB;
        private DevComponents.DotNetBar.Controls.TextBoxX txtChagUserDB;
        private DevComponents.DotNetBar.ButtonX cmdThayDoiPassDB;
        private DevComponents.DotNetBar.Controls.TextBoxX txtChagCSDLDB;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel2;
        private DevComponents.DotNetBar.ButtonX cmdLuuLaiIPCfgSV;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel4;
        private DevComponents.DotNetBar.LabelX txtChatIP;
        private DevComponents.DotNetBar.LabelX labelX17;
        private DevComponents.DotNetBar.LabelX labelX18;
        private DevComponents.DotNetBar.LabelX txtChatPort;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel3;
        private DevComponents.DotNetBar.LabelX txtTransferIP;
        private DevComponents.DotNetBar.LabelX labelX13;
        private DevComponents.DotNetBar.LabelX labelX14;
        private DevComponents.DotNetBar.LabelX txtTransferPort;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel7;
        private DevComponents.DotNetBar.LabelX txtOverloadIP;
        private DevComponents.DotNetBar.LabelX labelX29;
        private DevComponents.DotNetBar.LabelX labelX30;
        private DevComponents.DotNetBar.LabelX txtOverLoadPort;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel6;
        private DevComponents.DotNetBar.LabelX txtGameServerIP;
        private DevComponents.DotNetBar.LabelX labelX25;
        private DevComponents.DotNetBar.LabelX labelX26;
        private DevComponents.DotNetBar.LabelX txtGameServerPort;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel5;
        private DevComponents.DotNetBar.LabelX txtIPTong;
        private DevComponents.DotNetBar.LabelX labelX21;
        private DevComponents.DotNetBar.LabelX labelX22;
        private DevComponents.DotNetBar.LabelX txtPortTong;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel2;
        private DevComponents.DotNetBar.LabelX txtIPDB;
        private DevComponents.DotNetBar.LabelX labelX9;
        private DevComponents.DotNetBar.LabelX labelX10;
        private DevComponents.DotNetBar.LabelX txtPortDB;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel1;
        private DevComponents.DotNetBar.LabelX txtIP;
        private DevComponents.DotNetBar.LabelX labelX7;
        private DevComponents.DotNetBar.LabelX labelX6;
        private DevComponents.DotNetBar.LabelX txtCongSVCFG;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel3;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel11;
        private DevComponents.DotNetBar.LabelX txtRelayplayercnt;
        private DevComponents.DotNetBar.LabelX labelX33;
        private DevComponents.DotNetBar.LabelX labelX34;
        private DevComponents.DotNetBar.LabelX labelX35;
        private DevComponents.DotNetBar.LabelX labelX36;
        private DevComponents.DotNetBar.LabelX txtRelaybuffersize;
        private DevComponents.DotNetBar.LabelX txtRelayfreebuffer;
        private DevComponents.DotNetBar.LabelX txtRelayprecision;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel10;
        private DevComponents.DotNetBar.LabelX txtDbroleIP;
        private DevComponents.DotNetBar.LabelX labelX27;
        private DevComponents.DotNetBar.LabelX labelX28;
        private DevComponents.DotNetBar.LabelX labelX31;
        private DevComponents.DotNetBar.LabelX labelX32;
        private DevComponents.DotNetBar.LabelX txtDbroleretryinterval;
        private DevComponents.DotNetBar.LabelX txtDbrolebuffersize;
        private DevComponents.DotNetBar.LabelX txtDbrolefreebuffer;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel9;
        private DevComponents.DotNetBar.LabelX txtGetewayIP;
        private DevComponents.DotNetBar.LabelX labelX19;
        private DevComponents.DotNetBar.LabelX labelX20;
        private DevComponents.DotNetBar.LabelX labelX23;
        private DevComponents.DotNetBar.LabelX labelX24;
        private DevComponents.DotNetBar.LabelX txtGatewayretryinterval;
        private DevComponents.DotNetBar.LabelX txtGatewaybuffersize;
        private DevComponents.DotNetBar.LabelX txtGetewayfreebuffer;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel8;
        private DevComponents.DotNetBar.LabelX txtRootIP;
        private DevComponents.DotNetBar.LabelX labelX16;
        private DevComponents.DotNetBar.LabelX labelX15;
        private DevComponents.DotNetBar.LabelX labelX11;
        private DevComponents.DotNetBar.LabelX labelX12;
        private DevComponents.DotNetBar.LabelX txtRootretryinterval;
        private DevComponents.DotNetBar.LabelX txtRootbuffersize;
        private DevComponents.DotNetBar.LabelX txtRootfreebuffer;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel16;
        private DevComponents.DotNetBar.ButtonX cmdChon;
        private DevComponents.DotNetBar.LabelX labelX64;
        private DevComponents.DotNetBar.Controls.TextBoxX txtIPAddressSVCFG;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel4;
        private ListBox listIP;
        private ButtonX buttonX1;
        private ButtonX cmdGetMAC;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel15;
        private System.Windows.Forms.RichTextBox richTextBox1;
        private DevComponents.DotNetBar.ButtonX cmdLuuLai;
        private DevComponents.DotNetBar.TabItem tabItem4;
        private DevComponents.DotNetBar.TabItem tabItem5;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel5;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel20;
        private DevComponents.DotNetBar.LabelX txtPassBishop;
        private DevComponents.DotNetBar.LabelX labelX50;
        private DevComponents.DotNetBar.LabelX txtBishopAcc;
        private DevComponents.DotNetBar.LabelX labelX51;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel23;
        private DevComponents.DotNetBar.ButtonX cmdLamLaiBishopST;
        private DevComponents.DotNetBar.ButtonX cmdLuuSTBishop;
        private DevComponents.DotNetBar.Controls.TextBoxX txtChagPassBishop;
        private DevComponents.DotNetBar.Controls.TextBoxX txtChagAccST;
        private DevComponents.DotNetBar.LabelX labelX56;
        private DevComponents.DotNetBar.LabelX labelX60;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel24;
        private DevComponents.DotNetBar.ButtonX cmdLamLaiS3relay;
        private DevComponents.DotNetBar.ButtonX cmdLuuS3relay;
        private DevComponents.DotNetBar.Controls.TextBoxX txtChagPassS3relay;
        private DevComponents.DotNetBar.Controls.TextBoxX txtChagS3relayAcc;
        private DevComponents.DotNetBar.LabelX labelX52;
        private DevComponents.DotNetBar.LabelX labelX59;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel26;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel25;
        private DevComponents.DotNetBar.ButtonX buttonX4;
        private DevComponents.DotNetBar.ButtonX cmdLayDuongDan;
        private DevComponents.DotNetBar.LabelX labelX63;
        private DevComponents.DotNetBar.ButtonX buttonX2;
        private DevComponents.DotNetBar.ButtonX buttonX3;
        private DevComponents.DotNetBar.Controls.TextBoxX txtPath;
        private DevComponents.DotNetBar.LabelX labelX61;
        private DevComponents.DotNetBar.LabelX labelX62;
        private DevComponents.DotNetBar.Controls.TextBoxX txtMAC;
        private DevComponents.DotNetBar.Controls.TextBoxX txtMAC1;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel22;
        private DevComponents.DotNetBar.LabelX txtMACSV;
        private DevComponents.DotNetBar.LabelX labelX58;
        private DevComponents.DotNetBar.LabelX txtIPSV;
        private DevComponents.DotNetBar.LabelX labelX54;
        private DevComponents.DotNetBar.LabelX txtPathSV;
        private DevComponents.DotNetBar.LabelX labelX57;
        private DevComponents.DotNetBar.Controls.GroupPanel groupPanel21;
        private DevComponents.DotNetBar.LabelX txtPassS3relay;
        private DevComponents.DotNetBar.LabelX labelX53;
        private DevComponents.DotNetBar.LabelX txtS3relayAcc;
        private DevComponents.DotNetBar.LabelX labelX55;
        private DevComponents.DotNetBar.ButtonX cmdThoat;
        private DevComponents.DotNetBar.ButtonX cmdChayServer;
        private ListBox listIPSVCFG;
        private DevComponents.DotNetBar.ButtonX cmdLuurelay_config;
        private DevComponents.DotNetBar.LabelX labelX49;
        private DevComponents.DotNetBar.Controls.TextBoxX txtrelay_config;
        private ListBox listIPRelay;
        private ButtonX cmdChonIPRelay;
        private DevComponents.DotNetBar.LabelX labelX65;
        private DevComponents.DotNetBar.LabelX labelX8;
        private TabControlPanel tabControlPanel6;
        private DevComponents.DotNetBar.TabItem tabItem6;
        private GroupPanel groupPanel27;
        private LabelX labelX66;
        private LabelX labelX67;
        private LabelX labelX68;
        private LabelX labelX69;
        private ButtonX cmdConnect;
        private TextBoxX txtPass;
        private TextBoxX txtTenDangNhap;
        private ComboBoxEx cbServer;
        private ComboBoxEx cbAccount;
        private ButtonX cmdLamTuoi1;
        private ButtonX cmdLamTuoi;
        private RadioButton rdSQL2;
        private RadioButton rdSQL1;
        private GroupPanel groupPanel28;
        private GroupPanel groupPanel29;
        private LabelX labelX70;
        private LabelX txtIDUser;
        private LabelX labelX71;
        private LabelX txtTenTaiKhoan;
        private LabelX labelX72;
        private TextBoxX txtCion;
        private ButtonX cmdAddCion;
        private GroupPanel groupPanel30;
        private LabelX labelX73;
        private TextBoxX txtDKTenTaiKhoan;
        private LabelX labelX74;
        private LabelX labelX75;
        private LabelX labelX76;
        private TextBoxX txtDKHoVaTen;
        private TextBoxX txtDKMK1;
        private TextBoxX txtDKMK2;
        private LabelX labelX77;
        private DevComponents.Editors.DateTimeAdv.DateTimeInput dateNgayHetHan;
        private ButtonX cmdTaoTaiKhoan;
        private ButtonX cmdXoaTaiKhoan;
        private LabelX labelX78;
        private DevComponents.Editors.DateTimeAdv.DateTimeInput dateGiaHang;
        private ButtonX cmdGiaHangTK;
        private LabelX labelX79;
        private TextBoxX txtTimKiemTK;
        private ButtonX cmdTimKiemTK;
        private GroupBox groupBox1;
        private LabelX labelX80;
        private LabelX labelX81;
        private LabelX txtTongSoTK;
        private LabelX labelX82;
        private LabelX txtTongSoTKOnline;
        private LabelX txtTongSoTKOff;
        private LabelX labelX84;
        private LabelX labelX83;
        private LabelX labelX85;
        private DataGridViewX gvtaikhoan;
        private DataGridViewTextBoxColumn iid;
        private DataGridViewTextBoxColumn cAccName;
        private DataGridViewTextBoxColumn nExtPoint;
        private LabelX labelX45;
        private LabelX labelX46;
        private LabelX labelX47;
        private LabelX labelX48;
        private LabelX txtTongbuffersize;
        private LabelX txtTongfreebuffer;
        private LabelX txtTongprecision;
        private GroupPanel groupPanel17;
        private LabelX txtTongplayercnt;
        private LabelX labelX41;
        private LabelX labelX42;
        private LabelX labelX43;
        private LabelX labelX44;
        private LabelX txtChatbuffersize;
        private LabelX txtChatfreebuffer;
        private LabelX txtChatprecision;
        private GroupPanel groupPanel14;
        private LabelX txtChatplayercnt;
        private LabelX labelX37;
        private LabelX labelX38;
        private LabelX labelX39;
        private LabelX labelX40;
        private LabelX txtHostbuffersize;
        private LabelX txtHostfreebuffer;
        private LabelX txtHostprecision;
        private GroupPanel groupPanel12;
        private GroupPanel groupPanel13;
        private LabelX txtHostplayercnt;
        
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.Container components = null;

        /// <summary>
        /// Creates every control, sets its layout and wires the event handlers used below. It then
        /// runs InitializeComponentPart2 through Part5, which carry on the same setup, so all four
        /// must run before the form is shown.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            DataGridViewCellStyle dataGridViewCellStyle1 = new DataGridViewCellStyle();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmCauHinhJX));
            this.cmdRead = new DevComponents.DotNetBar.ButtonX();
            this.labelX1 = new DevComponents.DotNetBar.LabelX();
            this.txtTenServer = new DevComponents.DotNetBar.LabelX();
            this.txtCong = new DevComponents.DotNetBar.LabelX();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.labelX2 = new DevComponents.DotNetBar.LabelX();
            this.txtTenCSDL = new DevComponents.DotNetBar.LabelX();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.txtTenNguoiDung = new DevComponents.DotNetBar.LabelX();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.txtMatKhau = new DevComponents.DotNetBar.LabelX();
            this.tabControl1 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel6 = new DevComponents.DotNetBar.TabControlPanel();
            this.groupPanel28 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.gvtaikhoan = new DevComponents.DotNetBar.Controls.DataGridViewX();
            this.iid = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.cAccName = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.nExtPoint = new System.Windows.Forms.DataGridViewTextBoxColumn();
            this.groupPanel27 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.cbServer = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.cbAccount = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.cmdLamTuoi1 = new DevComponents.DotNetBar.ButtonX();
            this.cmdLamTuoi = new DevComponents.DotNetBar.ButtonX();
            this.cmdConnect = new DevComponents.DotNetBar.ButtonX();
            this.txtPass = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.labelX68 = new DevComponents.DotNetBar.LabelX();
            this.txtTenDangNhap = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.labelX69 = new DevComponents.DotNetBar.LabelX();
            this.labelX67 = new DevComponents.DotNetBar.LabelX();
            this.labelX66 = new DevComponents.DotNetBar.LabelX();
            this.rdSQL2 = new System.Windows.Forms.RadioButton();
            this.rdSQL1 = new System.Windows.Forms.RadioButton();
            this.tabItem6 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
            this.groupPanel19 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtChagSVDB = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.cmdThayDoiDB = new DevComponents.DotNetBar.ButtonX();
            this.cmdLamLai = new DevComponents.DotNetBar.ButtonX();
            this.cmdSaveDatabase = new DevComponents.DotNetBar.ButtonX();
            this.cmdThayDoiTenCSDL = new DevComponents.DotNetBar.ButtonX();
            this.txtChagPassDB = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.cmdThayDoiUserDB = new DevComponents.DotNetBar.ButtonX();
            this.txtChagUserDB = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.cmdThayDoiPassDB = new DevComponents.DotNetBar.ButtonX();
            this.txtChagCSDLDB = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.groupPanel18 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel5 = new DevComponents.DotNetBar.TabControlPanel();
            this.groupPanel26 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.listIP = new System.Windows.Forms.ListBox();
            this.buttonX1 = new DevComponents.DotNetBar.ButtonX();
            this.cmdGetMAC = new DevComponents.DotNetBar.ButtonX();
            this.groupPanel22 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtMACSV = new DevComponents.DotNetBar.LabelX();
            this.labelX58 = new DevComponents.DotNetBar.LabelX();
            this.txtIPSV = new DevComponents.DotNetBar.LabelX();
            this.labelX54 = new DevComponents.DotNetBar.LabelX();
            this.txtPathSV = new DevComponents.DotNetBar.LabelX();
            this.labelX57 = new DevComponents.DotNetBar.LabelX();
            this.groupPanel21 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtPassS3relay = new DevComponents.DotNetBar.LabelX();
            this.labelX53 = new DevComponents.DotNetBar.LabelX();
            this.txtS3relayAcc = new DevComponents.DotNetBar.LabelX();
            this.labelX55 = new DevComponents.DotNetBar.LabelX();
            this.groupPanel25 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.buttonX4 = new DevComponents.DotNetBar.ButtonX();
            this.cmdLayDuongDan = new DevComponents.DotNetBar.ButtonX();
            this.labelX63 = new DevComponents.DotNetBar.LabelX();
            this.buttonX2 = new DevComponents.DotNetBar.ButtonX();
            this.buttonX3 = new DevComponents.DotNetBar.ButtonX();
            this.txtPath = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.labelX61 = new DevComponents.DotNetBar.LabelX();
            this.labelX62 = new DevComponents.DotNetBar.LabelX();
            this.txtMAC = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.txtMAC1 = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.groupPanel24 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.cmdLamLaiS3relay = new DevComponents.DotNetBar.ButtonX();
            this.cmdLuuS3relay = new DevComponents.DotNetBar.ButtonX();
            this.txtChagPassS3relay = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.txtChagS3relayAcc = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.labelX52 = new DevComponents.DotNetBar.LabelX();
            this.labelX59 = new DevComponents.DotNetBar.LabelX();
            this.groupPanel23 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.cmdLamLaiBishopST = new DevComponents.DotNetBar.ButtonX();
            this.cmdLuuSTBishop = new DevComponents.DotNetBar.ButtonX();
            this.txtChagPassBishop = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.txtChagAccST = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.labelX56 = new DevComponents.DotNetBar.LabelX();
            this.labelX60 = new DevComponents.DotNetBar.LabelX();
            this.groupPanel20 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtPassBishop = new DevComponents.DotNetBar.LabelX();
            this.labelX50 = new DevComponents.DotNetBar.LabelX();
            this.txtBishopAcc = new DevComponents.DotNetBar.LabelX();
            this.labelX51 = new DevComponents.DotNetBar.LabelX();
            this.tabItem5 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel4 = new DevComponents.DotNetBar.TabControlPanel();
            this.groupPanel15 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.richTextBox1 = new System.Windows.Forms.RichTextBox();
            this.cmdLuuLai = new DevComponents.DotNetBar.ButtonX();
            this.tabItem4 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel3 = new DevComponents.DotNetBar.TabControlPanel();
            this.groupPanel17 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.listIPRelay = new System.Windows.Forms.ListBox();
            this.cmdChonIPRelay = new DevComponents.DotNetBar.ButtonX();
            this.labelX65 = new DevComponents.DotNetBar.LabelX();
            this.txtrelay_config = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.cmdLuurelay_config = new DevComponents.DotNetBar.ButtonX();
            this.labelX49 = new DevComponents.DotNetBar.LabelX();
            this.groupPanel14 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtTongplayercnt = new DevComponents.DotNetBar.LabelX();
            this.labelX45 = new DevComponents.DotNetBar.LabelX();
            this.labelX46 = new DevComponents.DotNetBar.LabelX();
            this.labelX47 = new DevComponents.DotNetBar.LabelX();
            this.labelX48 = new DevComponents.DotNetBar.LabelX();
            this.txtTongbuffersize = new DevComponents.DotNetBar.LabelX();
            this.txtTongfreebuffer = new DevComponents.DotNetBar.LabelX();
            this.txtTongprecision = new DevComponents.DotNetBar.LabelX();
            this.groupPanel13 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtChatplayercnt = new DevComponents.DotNetBar.LabelX();
            this.labelX41 = new DevComponents.DotNetBar.LabelX();
            this.labelX42 = new DevComponents.DotNetBar.LabelX();
            this.labelX43 = new DevComponents.DotNetBar.LabelX();
            this.labelX44 = new DevComponents.DotNetBar.LabelX();
            this.txtChatbuffersize = new DevComponents.DotNetBar.LabelX();
            this.txtChatfreebuffer = new DevComponents.DotNetBar.LabelX();
            this.txtChatprecision = new DevComponents.DotNetBar.LabelX();
            this.groupPanel12 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtHostplayercnt = new DevComponents.DotNetBar.LabelX();
            this.labelX37 = new DevComponents.DotNetBar.LabelX();
            this.labelX38 = new DevComponents.DotNetBar.LabelX();
            this.labelX39 = new DevComponents.DotNetBar.LabelX();
            this.labelX40 = new DevComponents.DotNetBar.LabelX();
            this.txtHostbuffersize = new DevComponents.DotNetBar.LabelX();
            this.txtHostfreebuffer = new DevComponents.DotNetBar.LabelX();
            this.txtHostprecision = new DevComponents.DotNetBar.LabelX();
            this.groupPanel11 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtRelayplayercnt = new DevComponents.DotNetBar.LabelX();
            this.labelX33 = new DevComponents.DotNetBar.LabelX();
            this.labelX34 = new DevComponents.DotNetBar.LabelX();
            this.labelX35 = new DevComponents.DotNetBar.LabelX();
            this.labelX36 = new DevComponents.DotNetBar.LabelX();
            this.txtRelaybuffersize = new DevComponents.DotNetBar.LabelX();
            this.txtRelayfreebuffer = new DevComponents.DotNetBar.LabelX();
            this.txtRelayprecision = new DevComponents.DotNetBar.LabelX();
            this.groupPanel10 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtDbroleIP = new DevComponents.DotNetBar.LabelX();
            this.labelX27 = new DevComponents.DotNetBar.LabelX();
            this.labelX28 = new DevComponents.DotNetBar.LabelX();
            this.labelX31 = new DevComponents.DotNetBar.LabelX();
            this.labelX32 = new DevComponents.DotNetBar.LabelX();
            this.txtDbroleretryinterval = new DevComponents.DotNetBar.LabelX();
            this.txtDbrolebuffersize = new DevComponents.DotNetBar.LabelX();
            this.txtDbrolefreebuffer = new DevComponents.DotNetBar.LabelX();
            this.groupPanel9 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtGetewayIP = new DevComponents.DotNetBar.LabelX();
            this.labelX19 = new DevComponents.DotNetBar.LabelX();
            this.labelX20 = new DevComponents.DotNetBar.LabelX();
            this.labelX23 = new DevComponents.DotNetBar.LabelX();
            this.labelX24 = new DevComponents.DotNetBar.LabelX();
            this.txtGatewayretryinterval = new DevComponents.DotNetBar.LabelX();
            this.txtGatewaybuffersize = new DevComponents.DotNetBar.LabelX();
            this.txtGetewayfreebuffer = new DevComponents.DotNetBar.LabelX();
            this.groupPanel8 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtRootIP = new DevComponents.DotNetBar.LabelX();
            this.labelX16 = new DevComponents.DotNetBar.LabelX();
            this.labelX15 = new DevComponents.DotNetBar.LabelX();
            this.labelX11 = new DevComponents.DotNetBar.LabelX();
            this.labelX12 = new DevComponents.DotNetBar.LabelX();
            this.txtRootretryinterval = new DevComponents.DotNetBar.LabelX();
            this.txtRootbuffersize = new DevComponents.DotNetBar.LabelX();
            this.txtRootfreebuffer = new DevComponents.DotNetBar.LabelX();
            this.tabItem3 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel2 = new DevComponents.DotNetBar.TabControlPanel();
            this.groupPanel16 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.listIPSVCFG = new System.Windows.Forms.ListBox();
            this.cmdChon = new DevComponents.DotNetBar.ButtonX();
            this.labelX64 = new DevComponents.DotNetBar.LabelX();
            this.txtIPAddressSVCFG = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.cmdLuuLaiIPCfgSV = new DevComponents.DotNetBar.ButtonX();
            this.labelX8 = new DevComponents.DotNetBar.LabelX();
            this.groupPanel4 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtChatIP = new DevComponents.DotNetBar.LabelX();
            this.labelX17 = new DevComponents.DotNetBar.LabelX();
            this.labelX18 = new DevComponents.DotNetBar.LabelX();
            this.txtChatPort = new DevComponents.DotNetBar.LabelX();
            this.groupPanel3 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtTransferIP = new DevComponents.DotNetBar.LabelX();
            this.labelX13 = new DevComponents.DotNetBar.LabelX();
            this.labelX14 = new DevComponents.DotNetBar.LabelX();
            this.txtTransferPort = new DevComponents.DotNetBar.LabelX();
            this.groupPanel7 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtOverloadIP = new DevComponents.DotNetBar.LabelX();
            this.labelX29 = new DevComponents.DotNetBar.LabelX();
            this.labelX30 = new DevComponents.DotNetBar.LabelX();
            this.txtOverLoadPort = new DevComponents.DotNetBar.LabelX();
            this.groupPanel6 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtGameServerIP = new DevComponents.DotNetBar.LabelX();
            this.labelX25 = new DevComponents.DotNetBar.LabelX();
            this.labelX26 = new DevComponents.DotNetBar.LabelX();
            this.txtGameServerPort = new DevComponents.DotNetBar.LabelX();
            this.groupPanel5 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtIPTong = new DevComponents.DotNetBar.LabelX();
            this.labelX21 = new DevComponents.DotNetBar.LabelX();
            this.labelX22 = new DevComponents.DotNetBar.LabelX();
            this.txtPortTong = new DevComponents.DotNetBar.LabelX();
            this.groupPanel2 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtIPDB = new DevComponents.DotNetBar.LabelX();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.labelX10 = new DevComponents.DotNetBar.LabelX();
            this.txtPortDB = new DevComponents.DotNetBar.LabelX();
            this.groupPanel1 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.txtIP = new DevComponents.DotNetBar.LabelX();
            this.labelX7 = new DevComponents.DotNetBar.LabelX();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.txtCongSVCFG = new DevComponents.DotNetBar.LabelX();
            this.tabItem2 = new DevComponents.DotNetBar.TabItem(this.components);
            this.cmdThoat = new DevComponents.DotNetBar.ButtonX();
            this.cmdChayServer = new DevComponents.DotNetBar.ButtonX();
            this.groupPanel29 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.labelX70 = new DevComponents.DotNetBar.LabelX();
            this.txtIDUser = new DevComponents.DotNetBar.LabelX();
            this.labelX71 = new DevComponents.DotNetBar.LabelX();
            this.txtTenTaiKhoan = new DevComponents.DotNetBar.LabelX();
            this.labelX72 = new DevComponents.DotNetBar.LabelX();
            this.txtCion = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.cmdAddCion = new DevComponents.DotNetBar.ButtonX();
            this.groupPanel30 = new DevComponents.DotNetBar.Controls.GroupPanel();
            this.labelX73 = new DevComponents.DotNetBar.LabelX();
            this.txtDKTenTaiKhoan = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.labelX74 = new DevComponents.DotNetBar.LabelX();
            this.labelX75 = new DevComponents.DotNetBar.LabelX();
            this.labelX76 = new DevComponents.DotNetBar.LabelX();
            this.txtDKHoVaTen = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.txtDKMK1 = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.txtDKMK2 = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.labelX77 = new DevComponents.DotNetBar.LabelX();
            this.dateNgayHetHan = new DevComponents.Editors.DateTimeAdv.DateTimeInput();
            this.cmdTaoTaiKhoan = new DevComponents.DotNetBar.ButtonX();
            this.cmdXoaTaiKhoan = new DevComponents.DotNetBar.ButtonX();
            this.labelX78 = new DevComponents.DotNetBar.LabelX();
            this.dateGiaHang = new DevComponents.Editors.DateTimeAdv.DateTimeInput();
            this.cmdGiaHangTK = new DevComponents.DotNetBar.ButtonX();
            this.labelX79 = new DevComponents.DotNetBar.LabelX();
            this.txtTimKiemTK = new DevComponents.DotNetBar.Controls.TextBoxX();
            this.cmdTimKiemTK = new DevComponents.DotNetBar.ButtonX();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.labelX80 = new DevComponents.DotNetBar.LabelX();
            this.labelX81 = new DevComponents.DotNetBar.LabelX();
            this.txtTongSoTK = new DevComponents.DotNetBar.LabelX();
            this.labelX82 = new DevComponents.DotNetBar.LabelX();
            this.txtTongSoTKOnline = new DevComponents.DotNetBar.LabelX();
            this.txtTongSoTKOff = new DevComponents.DotNetBar.LabelX();
            this.labelX84 = new DevComponents.DotNetBar.LabelX();
            this.labelX83 = new DevComponents.DotNetBar.LabelX();
            this.labelX85 = new DevComponents.DotNetBar.LabelX();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).BeginInit();
            this.tabControl1.SuspendLayout();
            this.tabControlPanel6.SuspendLayout();
            this.groupPanel28.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gvtaikhoan)).BeginInit();
            this.groupPanel27.SuspendLayout();
            this.tabControlPanel1.SuspendLayout();
            this.groupPanel19.SuspendLayout();
            this.groupPanel18.SuspendLayout();
            this.tabControlPanel5.SuspendLayout();
            this.groupPanel26.SuspendLayout();
            this.groupPanel22.SuspendLayout();
            this.groupPanel21.SuspendLayout();
            this.groupPanel25.SuspendLayout();
            this.groupPanel24.SuspendLayout();
            this.groupPanel23.SuspendLayout();
            this.groupPanel20.SuspendLayout();
            this.tabControlPanel4.SuspendLayout();
            this.groupPanel15.SuspendLayout();
            this.tabControlPanel3.SuspendLayout();
            this.groupPanel17.SuspendLayout();
            this.groupPanel14.SuspendLayout();
            this.groupPanel13.SuspendLayout();
            this.groupPanel12.SuspendLayout();
            this.groupPanel11.SuspendLayout();
            this.groupPanel10.SuspendLayout();
            this.groupPanel9.SuspendLayout();
            this.groupPanel8.SuspendLayout();
            this.tabControlPanel2.SuspendLayout();
            this.groupPanel16.SuspendLayout();
            this.groupPanel4.SuspendLayout();
            this.groupPanel3.SuspendLayout();
            this.groupPanel7.SuspendLayout();
            this.groupPanel6.SuspendLayout();
            this.groupPanel5.SuspendLayout();
            this.groupPanel2.SuspendLayout();
            this.groupPanel1.SuspendLayout();
            this.groupPanel29.SuspendLayout();
            this.groupPanel30.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dateNgayHetHan)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateGiaHang)).BeginInit();
            this.groupBox1.SuspendLayout();
            this.SuspendLayout();
            // 
            // cmdRead
            // 
            this.cmdRead.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.cmdRead.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.cmdRead.Location = new System.Drawing.Point(704, 12);
            this.cmdRead.Name = "cmdRead";
            this.cmdRead.Size = new System.Drawing.Size(106, 28);
            this.cmdRead.TabIndex = 0;
            this.cmdRead.Text = "Đọc File";
            this.cmdRead.Click += new System.EventHandler(this.cmdRead_Click);
            // 
            // labelX1
            // 
            this.labelX1.BackColor = System.Drawing.Color.Transparent;
            this.labelX1.ForeColor = System.Drawing.Color.Black;
            this.labelX1.Location = new System.Drawing.Point(58, 31);
            this.labelX1.Name = "labelX1";
            this.labelX1.Size = new System.Drawing.Size(117, 23);
            this.labelX1.TabIndex = 1;
            this.labelX1.Text = "Tên Server Name:";
            // 
            // txtTenServer
            // 
            this.txtTenServer.BackColor = System.Drawing.Color.Transparent;
            this.txtTenServer.ForeColor = System.Drawing.Color.Red;
            this.txtTenServer.Location = new System.Drawing.Point(181, 31);
            this.txtTenServer.Name = "txtTenServer";
            this.txtTenServer.Size = new System.Drawing.Size(200, 23);
            this.txtTenServer.TabIndex = 2;
            this.txtTenServer.Text = "Tên Server Name";
            // 
            // txtCong
            // 
            this.txtCong.BackColor = System.Drawing.Color.Transparent;
            this.txtCong.ForeColor = System.Drawing.Color.Red;
            this.txtCong.Location = new System.Drawing.Point(181, 60);
            this.txtCong.Name = "txtCong";
            this.txtCong.Size = new System.Drawing.Size(54, 23);
            this.txtCong.TabIndex = 4;
            this.txtCong.Text = "Cổng\r\n";
            // 
            // labelX3
            // 
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.ForeColor = System.Drawing.Color.Black;
            this.labelX3.Location = new System.Drawing.Point(58, 60);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(102, 23);
            this.labelX3.TabIndex = 3;
            this.labelX3.Text = "Cổng:";
            // 
            // labelX2
            // 
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.ForeColor = System.Drawing.Color.Black;
            this.labelX2.Location = new System.Drawing.Point(58, 89);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(102, 23);
            this.labelX2.TabIndex = 3;
            this.labelX2.Text = "Tên CSDL:";
            // 
            // txtTenCSDL
            // 
            this.txtTenCSDL.BackColor = System.Drawing.Color.Transparent;
            this.txtTenCSDL.ForeColor = System.Drawing.Color.Red;
            this.txtTenCSDL.Location = new System.Drawing.Point(181, 89);
            this.txtTenCSDL.Name = "txtTenCSDL";
            this.txtTenCSDL.Size = new System.Drawing.Size(106, 23);
            this.txtTenCSDL.TabIndex = 4;
            this.txtTenCSDL.Text = "Tên CSDL";
            // 
            // labelX4
            // 
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.ForeColor = System.Drawing.Color.Black;
            this.labelX4.Location = new System.Drawing.Point(58, 118);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(102, 23);
            this.labelX4.TabIndex = 3;
            this.labelX4.Text = "Tên người dùng:";
            // 
            // txtTenNguoiDung
            // 
            this.txtTenNguoiDung.BackColor = System.Drawing.Color.Transparent;
            this.txtTenNguoiDung.ForeColor = System.Drawing.Color.Red;
            this.txtTenNguoiDung.Location = new System.Drawing.Point(181, 118);
            this.txtTenNguoiDung.Name = "txtTenNguoiDung";
            this.txtTenNguoiDung.Size = new System.Drawing.Size(114, 23);
            this.txtTenNguoiDung.TabIndex = 4;
            this.txtTenNguoiDung.Text = "Tên Người Dùng";
            // 
            // labelX5
            // 
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.ForeColor = System.Drawing.Color.Black;
            this.labelX5.Location = new System.Drawing.Point(58, 147);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(81, 23);
            this.labelX5.TabIndex = 3;
            this.labelX5.Text = "Mật khẩu:";
            // 
            // txtMatKhau
            // 
            this.txtMatKhau.BackColor = System.Drawing.Color.Transparent;
            this.txtMatKhau.ForeColor = System.Drawing.Color.Red;
            this.txtMatKhau.Location = new System.Drawing.Point(181, 147);
            this.txtMatKhau.Name = "txtMatKhau";
            this.txtMatKhau.Size = new System.Drawing.Size(106, 23);
            this.txtMatKhau.TabIndex = 4;
            this.txtMatKhau.Text = "Mật khẩu";
            // 
            // tabControl1
            // 
            this.tabControl1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.tabControl1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(217)))), ((int)(((byte)(247)))));
            this.tabControl1.CanReorderTabs = true;
            this.tabControl1.Controls.Add(this.tabControlPanel1);
            this.tabControl1.Controls.Add(this.tabControlPanel6);
            this.tabControl1.Controls.Add(this.tabControlPanel2);
            this.tabControl1.Controls.Add(this.tabControlPanel3);
            this.tabControl1.Controls.Add(this.tabControlPanel4);
            this.tabControl1.Controls.Add(this.tabControlPanel5);
            this.tabControl1.Location = new System.Drawing.Point(12, 46);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedTabFont = new System.Drawing.Font("Times New Roman", 11.25F, System.Drawing.FontStyle.Bold);
            this.tabControl1.SelectedTabIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(914, 633);
            this.tabControl1.TabIndex = 5;
            this.tabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl1.Tabs.Add(this.tabItem1);
            this.tabControl1.Tabs.Add(this.tabItem2);
            this.tabControl1.Tabs.Add(this.tabItem3);
            this.tabControl1.Tabs.Add(this.tabItem4);
            this.tabControl1.Tabs.Add(this.tabItem5);
            this.tabControl1.Tabs.Add(this.tabItem6);
            this.tabControl1.Text = "tabControl1";
            // 
            // tabControlPanel6
            // 
            this.tabControlPanel6.Controls.Add(this.groupBox1);
            this.tabControlPanel6.Controls.Add(this.groupPanel30);
            this.tabControlPanel6.Controls.Add(this.groupPanel29);
            this.tabControlPanel6.Controls.Add(this.groupPanel28);
            this.tabControlPanel6.Controls.Add(this.groupPanel27);
            this.tabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel6.Location = new System.Drawing.Point(0, 28);
            this.tabControlPanel6.Name = "tabControlPanel6";
            this.tabControlPanel6.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel6.Size = new System.Drawing.Size(914, 605);
            this.tabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(136)))), ((int)(((byte)(176)))), ((int)(((byte)(224)))));
            this.tabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(236)))), ((int)(((byte)(248)))));
            this.tabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(56)))), ((int)(((byte)(96)))), ((int)(((byte)(152)))));
            this.tabControlPanel6.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel6.Style.GradientAngle = 90;
            this.tabControlPanel6.TabIndex = 6;
            this.tabControlPanel6.TabItem = this.tabItem6;
            // 
            // groupPanel28
            // 
            this.groupPanel28.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2;
            this.groupPanel28.Style.BackColorGradientAngle = 90;
            this.groupPanel28.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground;
            this.groupPanel28.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel28.Style.BorderBottomWidth = 1;
            this.groupPanel28.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder;
            this.groupPanel28.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel28.Style.BorderLeftWidth = 1;
            this.groupPanel28.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel28.Style.BorderRightWidth = 1;
            this.groupPanel28.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel28.Style.BorderTopWidth = 1;
            this.groupPanel28.Style.CornerDiameter = 4;
            this.groupPanel28.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
            this.groupPanel28.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
            this.groupPanel28.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedText;
            this.groupPanel28.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
            this.groupPanel28.CanvasColor = System.Drawing.SystemColors.Control;
            this.groupPanel28.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.groupPanel28.Controls.Add(this.gvtaikhoan);
            this.groupPanel28.Location = new System.Drawing.Point(467, 19);
            this.groupPanel28.Name = "groupPanel28";
            this.groupPanel28.Size = new System.Drawing.Size(441, 299);
            this.groupPanel28.TabIndex = 1;
            this.groupPanel28.Text = "Danh sách tài khoản";
            // 
            // gvtaikhoan
            // 
            this.gvtaikhoan.AllowUserToAddRows = false;
            this.gvtaikhoan.AllowUserToDeleteRows = false;
            this.gvtaikhoan.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.gvtaikhoan.BackgroundColor = System.Drawing.Color.FromArgb(((int)(((byte)(194)))), ((int)(((byte)(217)))), ((int)(((byte)(247)))));
            this.gvtaikhoan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.gvtaikhoan.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
            this.iid,
            this.cAccName,
            this.nExtPoint});
            dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle1.Font = new System.Drawing.Font("Times New Roman", 11.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.gvtaikhoan.DefaultCellStyle = dataGridViewCellStyle1;
            this.gvtaikhoan.GridColor = System.Drawing.Color.FromArgb(((int)(((byte)(208)))), ((int)(((byte)(215)))), ((int)(((byte)(229)))));
            this.gvtaikhoan.Location = new System.Drawing.Point(7, 7);
            this.gvtaikhoan.Name = "gvtaikhoan";
            this.gvtaikhoan.ReadOnly = true;
            this.gvtaikhoan.Size = new System.Drawing.Size(423, 254);
            this.gvtaikhoan.TabIndex = 0;
            this.gvtaikhoan.CellClick += new System.Windows.Forms.DataGridViewCellEventHandler(this.gvtaikhoan_CellClick);
            // 
            // iid
            // 
            this.iid.DataPropertyName = "iid";
            this.iid.HeaderText = "ID";
            this.iid.Name = "iid";
            this.iid.ReadOnly = true;
            this.iid.Width = 50;
            // 
            // cAccName
            // 
            this.cAccName.DataPropertyName = "cAccName";
            this.cAccName.HeaderText = "Tên đăng nhập";
            this.cAccName.Name = "cAccName";
            this.cAccName.ReadOnly = true;
            this.cAccName.Width = 150;
            // 
            // nExtPoint
            // 
            this.nExtPoint.DataPropertyName = "nExtPoint";
            this.nExtPoint.HeaderText = "Số xu hiện có";
            this.nExtPoint.Name = "nExtPoint";
            this.nExtPoint.ReadOnly = true;
            this.nExtPoint.Width = 150;
            // 
            // groupPanel27
            // 
            this.groupPanel27.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2;
            this.groupPanel27.Style.BackColorGradientAngle = 90;
            this.groupPanel27.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground;
            this.groupPanel27.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel27.Style.BorderBottomWidth = 1;
            this.groupPanel27.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder;
            this.groupPanel27.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel27.Style.BorderLeftWidth = 1;
            this.groupPanel27.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel27.Style.BorderRightWidth = 1;
            this.groupPanel27.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel27.Style.BorderTopWidth = 1;
            this.groupPanel27.Style.CornerDiameter = 4;
            this.groupPanel27.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
            this.groupPanel27.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
            this.groupPanel27.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedText;
            this.groupPanel27.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
            this.groupPanel27.CanvasColor = System.Drawing.SystemColors.Control;
            this.groupPanel27.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.groupPanel27.Controls.Add(this.cbServer);
            this.groupPanel27.Controls.Add(this.cbAccount);
            this.groupPanel27.Controls.Add(this.cmdLamTuoi1);
            this.groupPanel27.Controls.Add(this.cmdLamTuoi);
            this.groupPanel27.Controls.Add(this.cmdConnect);
            this.groupPanel27.Controls.Add(this.txtPass);
            this.groupPanel27.Controls.Add(this.labelX68);
            this.groupPanel27.Controls.Add(this.txtTenDangNhap);
            this.groupPanel27.Controls.Add(this.labelX69);
            this.groupPanel27.Controls.Add(this.labelX67);
            this.groupPanel27.Controls.Add(this.labelX66);
            this.groupPanel27.Controls.Add(this.rdSQL2);
            this.groupPanel27.Controls.Add(this.rdSQL1);
            this.groupPanel27.Location = new System.Drawing.Point(13, 19);
            this.groupPanel27.Name = "groupPanel27";
            this.groupPanel27.Size = new System.Drawing.Size(448, 299);
            this.groupPanel27.TabIndex = 0;
            this.groupPanel27.Text = "Cấu hình cơ sở dữ liệu";
            // 
            // cbServer
            // 
            this.cbServer.DisplayMember = "Text";
            this.cbServer.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.cbServer.FormattingEnabled = true;
            this.cbServer.ItemHeight = 19;
            this.cbServer.Location = new System.Drawing.Point(199, 86);
            this.cbServer.Name = "cbServer";
            this.cbServer.Size = new System.Drawing.Size(150, 25);
            this.cbServer.TabIndex = 21;
            // 
            // cbAccount
            // 
            this.cbAccount.DisplayMember = "Text";
            this.cbAccount.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.cbAccount.FormattingEnabled = true;
            this.cbAccount.ItemHeight = 19;
            this.cbAccount.Location = new System.Drawing.Point(199, 181);
            this.cbAccount.Name = "cbAccount";
            this.cbAccount.Size = new System.Drawing.Size(150, 25);
            this.cbAccount.TabIndex = 20;
            // 
            // cmdLamTuoi1
            // 
            this.cmdLamTuoi1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.cmdLamTuoi1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.cmdLamTuoi1.Location = new System.Drawing.Point(355, 179);
            this.cmdLamTuoi1.Name = "cmdLamTuoi1";
            this.cmdLamTuoi1.Size = new System.Drawing.Size(84, 26);
            this.cmdLamTuoi1.TabIndex = 19;
            this.cmdLamTuoi1.Text = "&Làm tươi";
            this.cmdLamTuoi1.Click += new System.EventHandler(this.cmdLamTuoi1_Click);
            // 
            // cmdLamTuoi
            // 
            this.cmdLamTuoi.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.cmdLamTuoi.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.cmdLamTuoi.Location = new System.Drawing.Point(355, 86);
            this.cmdLamTuoi.Name = "cmdLamTuoi";
            this.cmdLamTuoi.Size = new System.Drawing.Size(84, 26);
            this.cmdLamTuoi.TabIndex = 19;
            this.cmdLamTuoi.Text = "&Làm tươi";
            this.cmdLamTuoi.Click += new System.EventHandler(this.cmdLamTuoi_Click);
            // 
            // cmdConnect
            // 
            this.cmdConnect.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.cmdConnect.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.cmdConnect.Image = global::CauHinhJX.Properties.Resources.connect_to_database_icon;
            this.cmdConnect.ImageFixedSize = new System.Drawing.Size(30, 30);
            this.cmdConnect.Location = new System.Drawing.Point(28, 232);
            this.cmdConnect.Name = "cmdConnect";
            this.cmdConnect.Size = new System.Drawing.Size(400, 39);
            this.cmdConnect.TabIndex = 4;
            this.cmdConnect.Text = "Nạp danh sách tài khoản";
            this.cmdConnect.Click += new System.EventHandler(this.cmdConnect_Click);
            // 
            // txtPass
            // 
            this.txtPass.Border.Class = "TextBoxBorder";
            this.txtPass.Location = new System.Drawing.Point(199, 148);
            this.txtPass.Name = "txtPass";
            this.txtPass.PasswordChar = '*';
            this.txtPass.Size = new System.Drawing.Size(150, 25);
            this.txtPass.TabIndex = 3;
            this.txtPass.WatermarkText = "Mật khẩu sa";
            // 
            // labelX68
            // 
            this.labelX68.BackColor = System.Drawing.Color.Transparent;
            this.labelX68.ForeColor = System.Drawing.Color.Black;
            this.labelX68.Location = new System.Drawing.Point(49, 150);
            this.labelX68.Name = "labelX68";
            this.labelX68.Size = new System.Drawing.Size(111, 23);
            this.labelX68.TabIndex = 2;
            this.labelX68.Text = "Mật khẩu:";
            // 
            // txtTenDangNhap
            // 
            this.txtTenDangNhap.Border.Class = "TextBoxBorder";
            this.txtTenDangNhap.Location = new System.Drawing.Point(199, 117);
            this.txtTenDangNhap.Name = "txtTenDangNhap";
            this.txtTenDangNhap.Size = new System.Drawing.Size(150, 25);
            this.txtTenDangNhap.TabIndex = 3;
            this.txtTenDangNhap.WatermarkText = "Tài khản sa";
            // 
            // labelX69
            // 
            this.labelX69.BackColor = System.Drawing.Color.Transparent;
            this.labelX69.ForeColor = System.Drawing.Color.Black;
            this.labelX69.Location = new System.Drawing.Point(49, 181);
            this.labelX69.Name = "labelX69";
            this.labelX69.Size = new System.Drawing.Size(137, 23);
            this.labelX69.TabIndex = 2;
            this.labelX69.Text = "Chọn tên CSDL:";
            // 
            // labelX67
            // 
            this.labelX67.BackColor = System.Drawing.Color.Transparent;
            this.labelX67.ForeColor = System.Drawing.Color.Black;
            this.labelX67.Location = new System.Drawing.Point(49, 117);
            this.labelX67.Name = "labelX67";
            this.labelX67.Size = new System.Drawing.Size(136, 23);
            this.labelX67.TabIndex = 2;
            this.labelX67.Text = "Tên đăng nhập:";
            // 
            // labelX66
            // 
            this.labelX66.BackColor = System.Drawing.Color.Transparent;
            this.labelX66.ForeColor = System.Drawing.Color.Black;
            this.labelX66.Location = new System.Drawing.Point(49, 86);
            this.labelX66.Name = "labelX66";
            this.labelX66.Size = new System.Drawing.Size(144, 23);
            this.labelX66.TabIndex = 2;
            this.labelX66.Text = "Địa chỉ IP SQL Server :";
            // 
            // rdSQL2
            // 
            this.rdSQL2.AutoSize = true;
            this.rdSQL2.BackColor = System.Drawing.Color.Transparent;
            this.rdSQL2.Location = new System.Drawing.Point(25, 46);
            this.rdSQL2.Name = "rdSQL2";
            this.rdSQL2.Size = new System.Drawing.Size(205, 21);
            this.rdSQL2.TabIndex = 1;
            this.rdSQL2.Text = "Kết Nối Với SQL 2005 trở lên";
            this.rdSQL2.UseVisualStyleBackColor = false;
            this.rdSQL2.CheckedChanged += new System.EventHandler(this.rdSQL2_CheckedChanged);
            // 
            // rdSQL1
            // 
            this.rdSQL1.AutoSize = true;
            this.rdSQL1.BackColor = System.Drawing.Color.Transparent;
            this.rdSQL1.Checked = true;
            this.rdSQL1.Location = new System.Drawing.Point(25, 19);
            this.rdSQL1.Name = "rdSQL1";
            this.rdSQL1.Size = new System.Drawing.Size(204, 21);
            this.rdSQL1.TabIndex = 0;
            this.rdSQL1.TabStop = true;
            this.rdSQL1.Text = "Kết Nối Tới SQL Server 2000";
            this.rdSQL1.UseVisualStyleBackColor = false;
            this.rdSQL1.CheckedChanged += new System.EventHandler(this.rdSQL1_CheckedChanged);
            // 
            // tabItem6
            // 
            this.tabItem6.AttachedControl = this.tabControlPanel6;
            this.tabItem6.Icon = ((System.Drawing.Icon)(resources.GetObject("tabItem6.Icon")));
            this.tabItem6.Name = "tabItem6";
            this.tabItem6.Text = "Tài khoản";
            // 
            // tabControlPanel1
            // 
            this.tabControlPanel1.Controls.Add(this.groupPanel19);
            this.tabControlPanel1.Controls.Add(this.groupPanel18);
            this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel1.Location = new System.Drawing.Point(0, 28);
            this.tabControlPanel1.Name = "tabControlPanel1";
            this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel1.Size = new System.Drawing.Size(914, 605);
            this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(136)))), ((int)(((byte)(176)))), ((int)(((byte)(224)))));
            this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(236)))), ((int)(((byte)(248)))));
            this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(56)))), ((int)(((byte)(96)))), ((int)(((byte)(152)))));
            this.tabControlPanel1.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel1.Style.GradientAngle = 90;
            this.tabControlPanel1.TabIndex = 1;
            this.tabControlPanel1.TabItem = this.tabItem1;
            // 
            // groupPanel19
            // 
            this.groupPanel19.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2;
            this.groupPanel19.Style.BackColorGradientAngle = 90;
            this.groupPanel19.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground;
            this.groupPanel19.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel19.Style.BorderBottomWidth = 1;
            this.groupPanel19.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder;
            this.groupPanel19.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel19.Style.BorderLeftWidth = 1;
            this.groupPanel19.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel19.Style.BorderRightWidth = 1;
            this.groupPanel19.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
            this.groupPanel19.Style.BorderTopWidth = 1;
            this.groupPanel19.Style.CornerDiameter = 4;
            this.groupPanel19.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
            this.groupPanel19.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
            this.groupPanel19.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedText;
            this.groupPanel19.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
            this.groupPanel19.CanvasColor = System.Drawing.SystemColors.Control;
            this.groupPanel19.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.groupPanel19.Controls.Add(this.txtChagSVDB);
            this.groupPanel19.Controls.Add(this.cmdThayDoiDB);
            this.groupPanel19.Controls.Add(this.cmdLamLai);
            this.groupPanel19.Controls.Add(this.cmdSaveDatabase);
            this.groupPanel19.Controls.Add(this.cmdThayDoiTenCSDL);
            this.groupPanel19.Controls.Add(this.txtChagPassDB);
            this.groupPanel19.Controls.Add(this.cmdThayDoiUserDB);
            this.groupPanel19.Controls.Add(this.txtChagUserDB);
            this.groupPanel19.Controls.Add(this.cmdThayDoiPassDB);
            this.groupPanel19.Controls.Add(this.txtChagCSDLDB);
            this.groupPanel19.Location = new System.Drawing.Point(478, 10);
            this.groupPanel19.Name = "groupPanel19";
            this.groupPanel19.Size = new System.Drawing.Size(422, 249);
            this.groupPanel19.TabIndex = 9;
            this.groupPanel19.Text = "Thay Đổi Thông Tin Database";
            // 
            // txtChagSVDB
            // 
            this.txtChagSVDB.Border.Class = "TextBoxBorder";
            this.txtChagSVDB.Location = new System.Drawing.Point(158, 29);
            this.txtChagSVDB.Name = "txtChagSVDB";
            this.txtChagSVDB.Size = new System.Drawing.Size(188, 25);
            this.txtChagSVDB.TabIndex = 6;
            this.txtChagSVDB.WatermarkText = "Tên Server Name";
            this.txtChagSVDB.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtChagSVDB_KeyPress);
            // 
            // cmdThayDoiDB
            // 
            this.cmdThayDoiDB.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.cmdThayDoiDB.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.cmdThayDoiDB.Location = new System.Drawing.Point(77, 29);
            this.cmdThayDoiDB.Name = "cmdThayDoiDB";
            this.cmdThayDoiDB.Size = new System.Drawing.Size(75, 23);
            this.cmdThayDoiDB.TabIndex = 5;
            this.cmdThayDoiDB.Text = "&Thay đổi";
            this.cmdThayDoiDB.Click += new System.EventHandler(this.cmdThayDoiDB_Click);
            // 
            // cmdLamLai
            // 
            this.cmdLamLai.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.cmdLamLai.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.cmdLamLai.Location = new System.Drawing.Point(222, 185);
            this.cmdLamLai.Name = "cmdLamLai";
            this.cmdLamLai.Size = new System.Drawing.Size(81, 27);
            this.cmdLamLai.TabIndex = 7;
            this.cmdLamLai.Text = "&Làm lại";
            this.cmdLamLai.Click += new System.EventHandler(this.cmdLamLai_Click);
            // 
            // cmdSaveDatabase
            // 
            this.cmdSaveDatabase.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.cmdSaveDatabase.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.cmdSaveDatabase.Location = new System.Drawing.Point(122, 185);
            this.cmdSaveDatabase.Name = "cmdSaveDatabase";
            this.cmdSaveDatabase.Size = new System.Drawing.Size(81, 27);
            this.cmdSaveDatabase.TabIndex = 7;
            this.cmdSaveDatabase.Text = "&Lưu lại";
            this.cmdSaveDatabase.Click += new System.EventHandler(this.cmdSaveDatabase_Click);
            // 
            // cmdThayDoiTenCSDL
            // 
            this.cmdThayDoiTenCSDL.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.cmdThayDoiTenCSDL.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.cmdThayDoiTenCSDL.Location = new System.Drawing.Point(77, 87);
            this.cmdThayDoiTenCSDL.Name = "cmdThayDoiTenCSDL";
            this.cmdThayDoiTenCSDL.Size = new System.Drawing.Size(75, 23);
            this.cmdThayDoiTenCSDL.TabIndex = 5;
            this.cmdThayDoiTenCSDL.Text = "&Thay đổi";
            this.cmdThayDoiTenCSDL.Click += new System.EventHandler(this.cmdThayDoiTenCSDL_Click);
            // 
            // txtChagPassDB
            // 
            this.txtChagPassDB.Border.Class = "TextBoxBorder";
            this.txtChagPassDB.Location = new System.Drawing.Point(158, 147);
            this.txtChagPassDB.Name = "txtChagPassDB";
            this.txtChagPassDB.PasswordChar = '*';
            this.txtChagPassDB.Size = new System.Drawing.Size(188, 25);
            this.txtChagPassDB.TabIndex = 6;
            this.txtChagPassDB.WatermarkText = "Mật Khẩu sa";
            // 
            // cmdThayDoiUserDB
            // 
            this.cmdThayDoiUserDB.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.cmdThayDoiUserDB.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
            this.cmdThayDoiUserDB.Location = new System.Drawing.Point(77, 116);
            this.cmdThayDoiUserDB.Name = "cmdThayDoiUserDB";
            this.cmdThayDoiUserDB.Size = new System.Drawing.Size(75, 23);
            this.cmdThayDoiUserDB.TabIndex = 5;
            InitializeComponentPart2();
            InitializeComponentPart3();
            InitializeComponentPart4();
            InitializeComponentPart5();
        }

        /// <summary>
        /// Only builds the controls; the file contents are loaded later by DocFile.
        /// </summary>
        public frmCauHinhJX()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The query that cmdLamTuoi1_Click uses to list databases. The radio buttons swap it, and
        /// its starting value matches rdSQL1, which the designer checks at start.
        /// </summary>
        string sqlDanhSachCSDL = "SELECT name FROM master..sysdatabases";

        // Các địa chỉ IPv4 của máy này (kể cả loopback)
        private List<string> LayDanhSachIP()
        {
            // Each unicast IPv4 address of every interface is added in the order the system
            // reports them, loopback included. IPv6 addresses are left out by the AddressFamily
            // check.
            List<string> ds = new List<string>();
            foreach (NetworkInterface card in NetworkInterface.GetAllNetworkInterfaces())
                foreach (UnicastIPAddressInformation ip in card.GetIPProperties().UnicastAddresses)
                    if (ip.Address.AddressFamily == AddressFamily.InterNetwork)
                        ds.Add(ip.Address.ToString());
            return ds;
        }

        // Đọc 5 file cấu hình vào các nhãn
        private void DocFile()
        {
            // Reads use key then section, for example key "Port" in section "Database".
            IniFile db = new IniFile("Database.ini");
            txtTenServer.Text = db.Read("ServerName", "Database");
            txtCong.Text = db.Read("Port", "Database");
            txtTenCSDL.Text = db.Read("Database", "Database");
            txtTenNguoiDung.Text = db.Read("UserName", "Database");
            txtMatKhau.Text = db.Read("Password", "Database");

            // ServerCfg.ini keeps one IP/Port pair per service section, and each pair fills the
            // matching group of labels.
            IniFile sv = new IniFile("ServerCfg.ini");
            txtIP.Text = sv.Read("IP", "Gateway"); txtCongSVCFG.Text = sv.Read("Port", "Gateway");
            txtIPDB.Text = sv.Read("IP", "Database"); txtPortDB.Text = sv.Read("Port", "Database");
            txtTransferIP.Text = sv.Read("IP", "Transfer"); txtTransferPort.Text = sv.Read("Port", "Transfer");
            txtChatIP.Text = sv.Read("IP", "Chat"); txtChatPort.Text = sv.Read("Port", "Chat");
            txtIPTong.Text = sv.Read("IP", "Tong"); txtPortTong.Text = sv.Read("Port", "Tong");
            txtGameServerIP.Text = sv.Read("IP", "GameServer"); txtGameServerPort.Text = sv.Read("Port", "GameServer");
            txtOverloadIP.Text = sv.Read("MaxPlayer", "Overload"); txtOverLoadPort.Text = sv.Read("Precision", "Overload");

            // Relay_config.ini has IP and buffer settings for Root, Gateway and Dbrole, and player
            // and buffer settings for Relay, Host, Chat and Tong. Each label shows exactly the key
            // named in its Read call.
            IniFile rl = new IniFile("Relay_config.ini");
            txtRootIP.Text = rl.Read("IP", "Root"); txtRootfreebuffer.Text = rl.Read("FreeBuffer", "Root");
            txtRootbuffersize.Text = rl.Read("BufferSize", "Root"); txtRootretryinterval.Text = rl.Read("RetryInterval", "Root");
            txtGetewayIP.Text = rl.Read("IP", "Gateway"); txtGetewayfreebuffer.Text = rl.Read("FreeBuffer", "Gateway");
            txtGatewaybuffersize.Text = rl.Read("BufferSize", "Gateway"); txtGatewayretryinterval.Text = rl.Read("RetryInterval", "Gateway");
            txtDbroleIP.Text = rl.Read("IP", "Dbrole"); txtDbrolefreebuffer.Text = rl.Read("FreeBuffer", "Dbrole");
            txtDbrolebuffersize.Text = rl.Read("BufferSize", "Dbrole"); txtDbroleretryinterval.Text = rl.Read("RetryInterval", "Dbrole");
            txtRelayplayercnt.Text = rl.Read("PlayerCnt", "Relay"); txtRelayprecision.Text = rl.Read("Precision", "Relay");
            txtRelayfreebuffer.Text = rl.Read("BufferSize", "Relay"); txtRelaybuffersize.Text = rl.Read("RetryInterval", "Relay");
            txtHostplayercnt.Text = rl.Read("PlayerCnt", "Host"); txtHostprecision.Text = rl.Read("Precision", "Host");
            txtHostfreebuffer.Text = rl.Read("BufferSize", "Host"); txtHostbuffersize.Text = rl.Read("RetryInterval", "Host");
            txtChatplayercnt.Text = rl.Read("PlayerCnt", "Chat"); txtChatprecision.Text = rl.Read("Precision", "Chat");
            txtChatfreebuffer.Text = rl.Read("BufferSize", "Chat"); txtChatbuffersize.Text = rl.Read("RetryInterval", "Chat");
            txtTongplayercnt.Text = rl.Read("PlayerCnt", "Tong"); txtTongprecision.Text = rl.Read("Precision", "Tong");
            txtTongfreebuffer.Text = rl.Read("BufferSize", "Tong"); txtTongbuffersize.Text = rl.Read("RetryInterval", "Tong");

            // Bishop.ini is shown whole as plain text rather than as key/value pairs; if the file
            // is missing, the box is emptied.
            richTextBox1.Text = File.Exists("Bishop.ini") ? File.ReadAllText("Bishop.ini") : "";

            // StartupCfg.ini holds the two login pairs and the server program's path, IP and MAC.
            // cmdChayServer_Click reads the Path value back later.
            IniFile st = new IniFile("StartupCfg.ini");
            txtBishopAcc.Text = st.Read("Account", "Bishop"); txtPassBishop.Text = st.Read("Password", "Bishop");
            txtS3relayAcc.Text = st.Read("Account", "S3relay"); txtPassS3relay.Text = st.Read("Password", "S3relay");
            txtPathSV.Text = st.Read("Path", "Server"); txtIPSV.Text = st.Read("IP", "Server"); txtMACSV.Text = st.Read("MAC", "Server");
        }

        // Ghi ô nhập vào file, bỏ qua ô trống
        private void GhiNeuCo(string file, string muc, string khoa, TextBoxX o)
        {
            // An empty box leaves the stored value as it is, so a key cannot be set to an empty
            // value through these inputs. Calls pass section (muc) and key (khoa) here, but Write
            // receives key, value, section.
            if (o.Text != "") new IniFile(file).Write(khoa, o.Text, muc);
        }

        private void frmCauHinhJX_Load(object sender, EventArgs e)
        {
            // Same as cmdRead_Click: fills every label from the files.
            DocFile();
        }

        private void cmdRead_Click(object sender, EventArgs e)
        {
            DocFile();
        }

        private void cmdThayDoiDB_Click(object sender, EventArgs e)
        {
            // Writes the server name only, then reloads so the label shows the saved value.
            GhiNeuCo("Database.ini", "Database", "ServerName", txtChagSVDB);
            DocFile();
        }

        private void txtChagSVDB_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Pressing Enter in the server name box does the same as its Change button.
            if (e.KeyChar == (char)Keys.Enter) cmdThayDoiDB_Click(sender, e);
        }

        private void cmdThayDoiTenCSDL_Click(object sender, EventArgs e)
        {
            GhiNeuCo("Database.ini", "Database", "Database", txtChagCSDLDB);
            DocFile();
        }

        private void cmdThayDoiUserDB_Click(object sender, EventArgs e)
        {
            GhiNeuCo("Database.ini", "Database", "UserName", txtChagUserDB);
            DocFile();
        }

        private void cmdThayDoiPassDB_Click(object sender, EventArgs e)
        {
            GhiNeuCo("Database.ini", "Database", "Password", txtChagPassDB);
            DocFile();
        }

        /// <summary>
        /// Writes all four database fields in one go; any box left empty keeps its old value.
        /// </summary>
        private void cmdSaveDatabase_Click(object sender, EventArgs e)
        {
            GhiNeuCo("Database.ini", "Database", "ServerName", txtChagSVDB);
            GhiNeuCo("Database.ini", "Database", "Database", txtChagCSDLDB);
            GhiNeuCo("Database.ini", "Database", "UserName", txtChagUserDB);
            GhiNeuCo("Database.ini", "Database", "Password", txtChagPassDB);
            DocFile();
        }

        private void cmdLamLai_Click(object sender, EventArgs e)
        {
            // Clears only the input boxes; nothing is written, and the labels still show the file.
            txtChagSVDB.Text = txtChagCSDLDB.Text = txtChagUserDB.Text = txtChagPassDB.Text = "";
        }

        private void cmdChon_Click(object sender, EventArgs e)
        {
            // Clears the list first so that repeated clicks do not add the addresses twice.
            listIPSVCFG.Items.Clear();
            listIPSVCFG.Items.AddRange(LayDanhSachIP().ToArray());
        }

        private void listIPSVCFG_SelectedIndexChanged(object sender, EventArgs e)
        {
            // SelectedItem is null when the selection is cleared, for example after Items.Clear,
            // so it is checked before use.
            if (listIPSVCFG.SelectedItem != null) txtIPAddressSVCFG.Text = listIPSVCFG.SelectedItem.ToString();
        }

        // Ghi địa chỉ IP trong ô vào mục IP của các phần, rồi đọc lại
        private void LuuIP(TextBoxX o, string file, params string[] cacMuc)
        {
            // Stops with a message when no address is entered, so no file is touched and nothing
            // is reloaded.
            if (o.Text == "") { MessageBox.Show("Bạn chưa chọn địa chỉ IP Address!", "Thông báo"); return; }
            // The same address goes into the IP key of every named section, for example one chosen
            // address becomes Gateway/IP, Database/IP and so on.
            foreach (string muc in cacMuc) GhiNeuCo(file, muc, "IP", o);
            DocFile();
        }

        private void cmdLuuLaiIPCfgSV_Click(object sender, EventArgs e)
        {
            // Sets all six service sections to one IP; the Overload section is not touched.
            LuuIP(txtIPAddressSVCFG, "ServerCfg.ini", "Gateway", "Database", "Transfer", "Chat", "Tong", "GameServer");
        }

        private void cmdChonIPRelay_Click(object sender, EventArgs e)
        {
            listIPRelay.Items.Clear();
            listIPRelay.Items.AddRange(LayDanhSachIP().ToArray());
        }

        private void listIPRelay_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (listIPRelay.SelectedItem != null) txtrelay_config.Text = listIPRelay.SelectedItem.ToString();
        }

        private void cmdLuurelay_config_Click(object sender, EventArgs e)
        {
            // Only Root, Gateway and Dbrole get the IP; the Relay, Host, Chat and Tong sections
            // have no IP key here.
            LuuIP(txtrelay_config, "Relay_config.ini", "Root", "Gateway", "Dbrole");
        }

        private void cmdLuuLai_Click(object sender, EventArgs e)
        {
            // Replaces the whole file with the box contents, creating the file if it is missing.
            // Unlike the other saves, it does not call DocFile afterwards.
            File.WriteAllText("Bishop.ini", richTextBox1.Text);
        }

        private void cmdLuuSTBishop_Click(object sender, EventArgs e)
        {
            // Account and password are each written only if filled, so one can be changed without
            // the other.
            GhiNeuCo("StartupCfg.ini", "Bishop", "Account", txtChagAccST);
            GhiNeuCo("StartupCfg.ini", "Bishop", "Password", txtChagPassBishop);
            DocFile();
        }

        private void cmdLamLaiBishopST_Click(object sender, EventArgs e)
        {
            txtChagAccST.Text = txtChagPassBishop.Text = "";
        }

        private void cmdLuuS3relay_Click(object sender, EventArgs e)
        {
            GhiNeuCo("StartupCfg.ini", "S3relay", "Account", txtChagS3relayAcc);
            GhiNeuCo("StartupCfg.ini", "S3relay", "Password", txtChagPassS3relay);
            DocFile();
        }

        private void cmdLamLaiS3relay_Click(object sender, EventArgs e)
        {
            txtChagS3relayAcc.Text = txtChagPassS3relay.Text = "";
        }

        private void cmdLayDuongDan_Click(object sender, EventArgs e)
        {
            // Only a chosen file sets the path; Cancel leaves the box unchanged. The path is saved
            // only when buttonX3 is clicked.
            OpenFileDialog chon = new OpenFileDialog();
            if (chon.ShowDialog() == DialogResult.OK) txtPath.Text = chon.FileName;
        }

        private void buttonX1_Click(object sender, EventArgs e)
        {
            // listIP is shared: this fills it with IPv4 addresses, while cmdGetMAC fills it with
            // MAC addresses, and each clears what the other put there.
            listIP.Items.Clear();
            listIP.Items.AddRange(LayDanhSachIP().ToArray());
        }

        private void cmdGetMAC_Click(object sender, EventArgs e)
        {
            listIP.Items.Clear();
            foreach (NetworkInterface card in NetworkInterface.GetAllNetworkInterfaces())
            {
                // BitConverter.ToString gives hyphen-separated hex pairs such as
                // "00-1A-2B-3C-4D-5E"; an interface with no physical address gives an empty array
                // and so "".
                string mac = BitConverter.ToString(card.GetPhysicalAddress().GetAddressBytes());
                // Loopback interfaces and interfaces without a hardware address are skipped.
                if (card.NetworkInterfaceType != NetworkInterfaceType.Loopback && mac != "") listIP.Items.Add(mac);
            }
        }

        private void listIP_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (listIP.SelectedItem == null) return;
            IPAddress ip;
            string chon = listIP.SelectedItem.ToString();
            // Because listIP can hold either kind, an entry that parses as an IP address goes to
            // txtMAC and anything else, such as a MAC string, goes to txtMAC1. buttonX3 writes
            // those boxes to the IP and MAC keys in that same pairing.
            if (IPAddress.TryParse(chon, out ip)) txtMAC.Text = chon; else txtMAC1.Text = chon;
        }

        private void buttonX4_Click(object sender, EventArgs e)
        {
            txtMAC.Text = LayDanhSachIP().Find(ip => !IPAddress.IsLoopback(IPAddress.Parse(ip)));
        }

        private void buttonX3_Click(object sender, EventArgs e)
        {
            // Path, IP and MAC are each written only when their box is filled.
            GhiNeuCo("StartupCfg.ini", "Server", "Path", txtPath);
            GhiNeuCo("StartupCfg.ini", "Server", "IP", txtMAC);
            GhiNeuCo("StartupCfg.ini", "Server", "MAC", txtMAC1);
            DocFile();
        }

        private void buttonX2_Click(object sender, EventArgs e)
        {
            // Clears the three inputs without touching StartupCfg.ini.
            txtPath.Text = txtMAC.Text = txtMAC1.Text = "";
        }

        private void cmdChayServer_Click(object sender, EventArgs e)
        {
            // The path is read from the file, not from the label or txtPath, so only a saved path
            // is used.
            string duongDan = new IniFile("StartupCfg.ini").Read("Path", "Server");
            if (duongDan == "" || !File.Exists(duongDan)) { MessageBox.Show("Không tìm thấy chương trình Server: " + duongDan, "Thông báo"); return; }
            // A relative saved path is resolved against the current directory before its folder is
            // taken.
            duongDan = Path.GetFullPath(duongDan);
            // The working directory is set to the program's own folder, so the started server
            // resolves relative paths from there rather than from this tool's folder.
            Process.Start(new ProcessStartInfo(duongDan) { WorkingDirectory = Path.GetDirectoryName(duongDan), UseShellExecute = false });
        }

        private void cmdThoat_Click(object sender, EventArgs e)
        {
            // Closing the form ends the tool only if this is the main form.
            this.Close();
        }

        // Tab Tài khoản
        private string ChuoiKetNoi(string csdl)
        {
            SqlConnectionStringBuilder ketNoi = new SqlConnectionStringBuilder();
            // The server comes from the combo box text, so a typed name works as well as an
            // address picked from the list. SQL login and password come from the two boxes.
            ketNoi.DataSource = cbServer.Text;
            // An empty name, as cmdLamTuoi1 passes, means no database is chosen in the string; any
            // other value names the database to open.
            ketNoi.InitialCatalog = csdl;
            ketNoi.UserID = txtTenDangNhap.Text;
            ketNoi.Password = txtPass.Text;
            return ketNoi.ConnectionString;
        }

        // Chạy một câu lệnh SQL với các tham số (tên, giá trị, ...), trả về ô đầu tiên
        private object ChayLenh(string sql, params object[] thamSo)
        {
            // Every command runs against the database chosen in cbAccount and opens its own
            // connection, which the using block closes.
            using (SqlConnection cn = new SqlConnection(ChuoiKetNoi(cbAccount.Text)))
            {
                SqlCommand lenh = new SqlCommand(sql, cn);
                // Parameters come as name/value pairs: ("@xu", 5, "@iid", 12) adds @xu=5 and
                // @iid=12. An odd count makes thamSo[i + 1] run past the end.
                for (int i = 0; i < thamSo.Length; i += 2) lenh.Parameters.AddWithValue((string)thamSo[i], thamSo[i + 1]);
                cn.Open();
                // ExecuteScalar returns the first column of the first row; for UPDATE, INSERT or
                // DELETE there is no row, so callers ignore the result.
                return lenh.ExecuteScalar();
            }
        }

        // Nạp danh sách tài khoản (có tên chứa tim), cùng số tài khoản khi nạp cả danh sách
        private void NapDanhSach(string tim)
        {
            // Loads id, name and points from Account_Habitus into a new table that replaces the
            // grid's data source.
            SqlDataAdapter da = new SqlDataAdapter("SELECT iid, cAccName, nExtPoint FROM Account_Habitus", ChuoiKetNoi(cbAccount.Text));
            if (tim != "")
            {
                // The filter is a parameterized substring match: "abc" becomes "%abc%". Any % or _
                // typed by the user still works as a LIKE wildcard.
                da.SelectCommand.CommandText += " WHERE cAccName LIKE @ten";
                da.SelectCommand.Parameters.AddWithValue("@ten", "%" + tim + "%");
            }
            DataTable bang = new DataTable();
            da.Fill(bang);
            gvtaikhoan.DataSource = bang;
            // A filtered load leaves the three count labels as they were.
            if (tim != "") return;
            // Convert.ToInt32 turns the scalar count into an int for the subtraction below.
            int online = Convert.ToInt32(ChayLenh("SELECT COUNT(*) FROM Account_Habitus WHERE bOnline = 1"));
            txtTongSoTK.Text = bang.Rows.Count.ToString();
            txtTongSoTKOnline.Text = online.ToString();
            // Offline is total rows minus online rows: 120 accounts with 15 online shows 105.
            txtTongSoTKOff.Text = (bang.Rows.Count - online).ToString();
        }

        private void cmdLamTuoi_Click(object sender, EventArgs e)
        {
            cbServer.Items.Clear();
            // Offers this machine's addresses as SQL Server choices; the combo still takes a typed
            // name.
            foreach (string ip in LayDanhSachIP()) cbServer.Items.Add(new ComboItem { Text = ip });
        }

        private void rdSQL1_CheckedChanged(object sender, EventArgs e)
        {
            // master..sysdatabases is the catalog name for SQL Server 2000.
            if (rdSQL1.Checked) sqlDanhSachCSDL = "SELECT name FROM master..sysdatabases";
        }

        private void rdSQL2_CheckedChanged(object sender, EventArgs e)
        {
            // sys.databases is the catalog view for SQL Server 2005 and later.
            if (rdSQL2.Checked) sqlDanhSachCSDL = "SELECT name FROM sys.databases";
        }

        private void cmdLamTuoi1_Click(object sender, EventArgs e)
        {
            try
            {
                // Connects without naming a database, since it only needs the server-wide list of
                // names.
                using (SqlConnection cn = new SqlConnection(ChuoiKetNoi("")))
                {
                    cn.Open();
                    SqlDataReader doc = new SqlCommand(sqlDanhSachCSDL, cn).ExecuteReader();
                    // Clears the list only after the query has run, so a failed connection keeps
                    // the previous names.
                    cbAccount.Items.Clear();
                    while (doc.Read()) cbAccount.Items.Add(new ComboItem { Text = doc.GetString(0) });
                }
            }
            catch (Exception ex) { MessageBox.Show("Không kết nối được tới SQL Server: " + ex.Message, "Lỗi"); }
        }

        private void cmdConnect_Click(object sender, EventArgs e)
        {
            // An empty search string loads every account and also updates the totals. Errors such
            // as a wrong login or an unselected database show in a message box.
            try { NapDanhSach(""); }
            catch (Exception ex) { MessageBox.Show("Không nạp được danh sách tài khoản: " + ex.Message, "Lỗi"); }
        }

        private void gvtaikhoan_CellClick(object sender, DataGridViewCellEventArgs e)
        {
            // A negative row index means the column header was clicked.
            if (e.RowIndex < 0) return;
            DataGridViewRow dong = gvtaikhoan.Rows[e.RowIndex];
            txtIDUser.Text = dong.Cells["iid"].Value.ToString();
            // The name also goes into the form's name box, so delete and extend act on the clicked
            // account unless that box is edited afterwards.
            txtTenTaiKhoan.Text = txtDKTenTaiKhoan.Text = dong.Cells["cAccName"].Value.ToString();
        }

        private void cmdAddCion_Click(object sender, EventArgs e)
        {
            int iid, xu;
            // Both the selected id and the amount must parse as integers; a negative amount lowers
            // the points.
            if (!int.TryParse(txtIDUser.Text, out iid) || !int.TryParse(txtCion.Text, out xu))
            { MessageBox.Show("Hãy chọn tài khoản và nhập số xu là số nguyên!", "Thông báo"); return; }
            // Adds to the stored value in SQL instead of writing a value computed here.
            ChayLenh("UPDATE Account_Habitus SET nExtPoint = nExtPoint + @xu WHERE iid = @iid", "@xu", xu, "@iid", iid);
            NapDanhSach("");
        }

        private void cmdTaoTaiKhoan_Click(object sender, EventArgs e)
        {
            string ten = txtDKTenTaiKhoan.Text;
            // The second password and the real name may be left empty; only the name and first
            // password are required.
            if (ten == "" || txtDKMK1.Text == "") { MessageBox.Show("Hãy nhập tên tài khoản và mật khẩu!", "Thông báo"); return; }
            // The duplicate check looks only at Account_Info.
            if (Convert.ToInt32(ChayLenh("SELECT COUNT(*) FROM Account_Info WHERE cAccName = @ten", "@ten", ten)) > 0)
            { MessageBox.Show("Tài khoản " + ten + " đã tồn tại!", "Thông báo"); return; }
            // Each ChayLenh call uses its own connection, so the two inserts run as separate
            // commands. Account_Info gets the login details, and Account_Habitus gets the same
            // name with its end date.
            ChayLenh("INSERT INTO Account_Info (cAccName, cPassWord, cSecPassWord, cRealName) VALUES (@ten, @mk1, @mk2, @hoten)",
                "@ten", ten, "@mk1", txtDKMK1.Text, "@mk2", txtDKMK2.Text, "@hoten", txtDKHoVaTen.Text);
            ChayLenh("INSERT INTO Account_Habitus (cAccName, dEndDate) VALUES (@ten, @ngay)", "@ten", ten, "@ngay", dateNgayHetHan.Value);
            NapDanhSach("");
        }

        private void cmdXoaTaiKhoan_Click(object sender, EventArgs e)
        {
            string ten = txtDKTenTaiKhoan.Text;
            // Anything but Yes cancels before the database is touched.
            if (MessageBox.Show("Bạn có chắc muốn xóa tài khoản " + ten + "?", "Xác nhận", MessageBoxButtons.YesNo) != DialogResult.Yes) return;
            // One batch removes the name from both tables, with @ten used by both statements.
            ChayLenh("DELETE FROM Account_Info WHERE cAccName = @ten; DELETE FROM Account_Habitus WHERE cAccName = @ten", "@ten", ten);
            NapDanhSach("");
        }

        private void cmdGiaHangTK_Click(object sender, EventArgs e)
        {
            // Sets the end date for the name in the form's name box, whether or not that name
            // exists; no matching row means nothing changes.
            ChayLenh("UPDATE Account_Habitus SET dEndDate = @ngay WHERE cAccName = @ten", "@ngay", dateGiaHang.Value, "@ten", txtDKTenTaiKhoan.Text);
            NapDanhSach("");
        }

        private void cmdTimKiemTK_Click(object sender, EventArgs e)
        {
            // A non-empty search leaves the totals as they were; an empty one reloads everything.
            NapDanhSach(txtTimKiemTK.Text);
        }

        private void txtTimKiemTK_TextChanged(object sender, EventArgs e)
        {
            // Clearing the search box reloads the full list, but only after a list has been loaded
            // once, so typing before connecting runs no query.
            if (txtTimKiemTK.Text == "" && gvtaikhoan.DataSource != null) NapDanhSach("");
        }
    }
}
