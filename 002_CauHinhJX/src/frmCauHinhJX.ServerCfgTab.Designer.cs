using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using DevComponents.Editors;
using DevComponents.Editors.DateTimeAdv;
using DevComponents.DotNetBar.Controls;

namespace CauHinhJX
{
    public partial class frmCauHinhJX : System.Windows.Forms.Form
    {
        /// <summary>
        /// Only configures controls and never creates them, so they must be instantiated before
        /// this runs.
        /// </summary>
        private void InitializeComponentPart4()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmCauHinhJX));
            this.labelX23.ForeColor = System.Drawing.Color.Black;
			this.labelX23.Location = new System.Drawing.Point(42, 38);
			this.labelX23.Name = "labelX23";
			this.labelX23.Size = new System.Drawing.Size(75, 23);
			this.labelX23.TabIndex = 0;
			this.labelX23.Text = "Freebuffer:";
			// labelX24
            this.labelX24.BackColor = System.Drawing.Color.Transparent;
            this.labelX24.ForeColor = System.Drawing.Color.Black;
			this.labelX24.Location = new System.Drawing.Point(42, 9);
			this.labelX24.Name = "labelX24";
			this.labelX24.Size = new System.Drawing.Size(75, 23);
			this.labelX24.TabIndex = 0;
			this.labelX24.Text = "IP Address:";
			// txtGatewayretryinterval
            this.txtGatewayretryinterval.BackColor = System.Drawing.Color.Transparent;
            this.txtGatewayretryinterval.ForeColor = System.Drawing.Color.Red;
			this.txtGatewayretryinterval.Location = new System.Drawing.Point(137, 96);
			this.txtGatewayretryinterval.Name = "txtGatewayretryinterval";
			this.txtGatewayretryinterval.Size = new System.Drawing.Size(83, 23);
			this.txtGatewayretryinterval.TabIndex = 0;
			this.txtGatewayretryinterval.Text = "Retryinterval";
			// txtGatewaybuffersize
            this.txtGatewaybuffersize.BackColor = System.Drawing.Color.Transparent;
            this.txtGatewaybuffersize.ForeColor = System.Drawing.Color.Red;
			this.txtGatewaybuffersize.Location = new System.Drawing.Point(137, 67);
			this.txtGatewaybuffersize.Name = "txtGatewaybuffersize";
			this.txtGatewaybuffersize.Size = new System.Drawing.Size(69, 23);
			this.txtGatewaybuffersize.TabIndex = 0;
			this.txtGatewaybuffersize.Text = "Buffersize";
			// txtGetewayfreebuffer
            this.txtGetewayfreebuffer.BackColor = System.Drawing.Color.Transparent;
            this.txtGetewayfreebuffer.ForeColor = System.Drawing.Color.Red;
			this.txtGetewayfreebuffer.Location = new System.Drawing.Point(137, 38);
			this.txtGetewayfreebuffer.Name = "txtGetewayfreebuffer";
			this.txtGetewayfreebuffer.Size = new System.Drawing.Size(51, 23);
			this.txtGetewayfreebuffer.TabIndex = 0;
			this.txtGetewayfreebuffer.Text = "Cổng";

			this.groupPanel8.CanvasColor = System.Drawing.SystemColors.Control;
			this.groupPanel8.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.groupPanel8.Controls.Add(this.txtRootIP);
			this.groupPanel8.Controls.Add(this.labelX16);
			this.groupPanel8.Controls.Add(this.labelX15);
			this.groupPanel8.Controls.Add(this.labelX11);
			this.groupPanel8.Controls.Add(this.labelX12);
			this.groupPanel8.Controls.Add(this.txtRootretryinterval);
			this.groupPanel8.Controls.Add(this.txtRootbuffersize);
			this.groupPanel8.Controls.Add(this.txtRootfreebuffer);
			this.groupPanel8.Location = new System.Drawing.Point(9, 18);
			this.groupPanel8.Name = "groupPanel8";
			this.groupPanel8.Size = new System.Drawing.Size(295, 148);
			this.groupPanel8.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
			this.groupPanel8.Style.BackColorGradientAngle = 90;
			this.groupPanel8.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
			this.groupPanel8.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel8.Style.BorderBottomWidth = 1;
			this.groupPanel8.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
			this.groupPanel8.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel8.Style.BorderLeftWidth = 1;
			this.groupPanel8.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel8.Style.BorderRightWidth = 1;
			this.groupPanel8.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel8.Style.BorderTopWidth = 1;
			this.groupPanel8.Style.CornerDiameter = 4;
			this.groupPanel8.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
			this.groupPanel8.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
			this.groupPanel8.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
			this.groupPanel8.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
			this.groupPanel8.TabIndex = 2;
			this.groupPanel8.Text = "Root";
			// txtRootIP
            this.txtRootIP.BackColor = System.Drawing.Color.Transparent;
            this.txtRootIP.ForeColor = System.Drawing.Color.Red;
			this.txtRootIP.Location = new System.Drawing.Point(128, 8);
			this.txtRootIP.Name = "txtRootIP";
			this.txtRootIP.Size = new System.Drawing.Size(122, 23);
			this.txtRootIP.TabIndex = 0;
			this.txtRootIP.Text = "IP Address";
			// labelX16
            this.labelX16.BackColor = System.Drawing.Color.Transparent;
            this.labelX16.ForeColor = System.Drawing.Color.Black;
			this.labelX16.Location = new System.Drawing.Point(33, 95);
			this.labelX16.Name = "labelX16";
			this.labelX16.Size = new System.Drawing.Size(89, 23);
			this.labelX16.TabIndex = 0;
			this.labelX16.Text = "Retryinterval:";
			// labelX15
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.ForeColor = System.Drawing.Color.Black;
			this.labelX15.Location = new System.Drawing.Point(33, 66);
			this.labelX15.Name = "labelX15";
			this.labelX15.Size = new System.Drawing.Size(75, 23);
			this.labelX15.TabIndex = 0;
			this.labelX15.Text = "Buffersize:";
			// labelX11
            this.labelX11.BackColor = System.Drawing.Color.Transparent;
            this.labelX11.ForeColor = System.Drawing.Color.Black;
			this.labelX11.Location = new System.Drawing.Point(34, 37);
			this.labelX11.Name = "labelX11";
			this.labelX11.Size = new System.Drawing.Size(75, 23);
			this.labelX11.TabIndex = 0;
			this.labelX11.Text = "Freebuffer:";
			// labelX12
            this.labelX12.BackColor = System.Drawing.Color.Transparent;
            this.labelX12.ForeColor = System.Drawing.Color.Black;
			this.labelX12.Location = new System.Drawing.Point(33, 8);
			this.labelX12.Name = "labelX12";
			this.labelX12.Size = new System.Drawing.Size(75, 23);
			this.labelX12.TabIndex = 0;
			this.labelX12.Text = "IP Address:";
			// txtRootretryinterval
            this.txtRootretryinterval.BackColor = System.Drawing.Color.Transparent;
            this.txtRootretryinterval.ForeColor = System.Drawing.Color.Red;
			this.txtRootretryinterval.Location = new System.Drawing.Point(128, 95);
			this.txtRootretryinterval.Name = "txtRootretryinterval";
			this.txtRootretryinterval.Size = new System.Drawing.Size(83, 23);
			this.txtRootretryinterval.TabIndex = 0;
			this.txtRootretryinterval.Text = "Retryinterval";
			// txtRootbuffersize
            this.txtRootbuffersize.BackColor = System.Drawing.Color.Transparent;
            this.txtRootbuffersize.ForeColor = System.Drawing.Color.Red;
			this.txtRootbuffersize.Location = new System.Drawing.Point(128, 66);
			this.txtRootbuffersize.Name = "txtRootbuffersize";
			this.txtRootbuffersize.Size = new System.Drawing.Size(69, 23);
			this.txtRootbuffersize.TabIndex = 0;
			this.txtRootbuffersize.Text = "Buffersize";
			// txtRootfreebuffer
            this.txtRootfreebuffer.BackColor = System.Drawing.Color.Transparent;
            this.txtRootfreebuffer.ForeColor = System.Drawing.Color.Red;
			this.txtRootfreebuffer.Location = new System.Drawing.Point(129, 37);
			this.txtRootfreebuffer.Name = "txtRootfreebuffer";
			this.txtRootfreebuffer.Size = new System.Drawing.Size(51, 23);
			this.txtRootfreebuffer.TabIndex = 0;
			this.txtRootfreebuffer.Text = "Cổng";
            this.tabItem3.AttachedControl = this.tabControlPanel3;
            this.tabItem3.Icon = ((System.Drawing.Icon)(resources.GetObject("tabItem3.Icon")));
            this.tabItem3.Name = "tabItem3";
            this.tabItem3.Text = "Relay_config";

            this.tabControlPanel2.Controls.Add(this.groupPanel16);
            this.tabControlPanel2.Controls.Add(this.groupPanel4);
            this.tabControlPanel2.Controls.Add(this.groupPanel3);
            this.tabControlPanel2.Controls.Add(this.groupPanel7);
            this.tabControlPanel2.Controls.Add(this.groupPanel6);
            this.tabControlPanel2.Controls.Add(this.groupPanel5);
            this.tabControlPanel2.Controls.Add(this.groupPanel2);
            this.tabControlPanel2.Controls.Add(this.groupPanel1);
            this.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel2.Location = new System.Drawing.Point(0, 28);
            this.tabControlPanel2.Name = "tabControlPanel2";
            this.tabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel2.Size = new System.Drawing.Size(914, 605);
            this.tabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(136)))), ((int)(((byte)(176)))), ((int)(((byte)(224)))));
            this.tabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(216)))), ((int)(((byte)(236)))), ((int)(((byte)(248)))));
            this.tabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(56)))), ((int)(((byte)(96)))), ((int)(((byte)(152)))));
            this.tabControlPanel2.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel2.Style.GradientAngle = 90;
            this.tabControlPanel2.TabIndex = 2;
            this.tabControlPanel2.TabItem = this.tabItem2;
            
            // groupPanel16
			this.groupPanel16.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
						| System.Windows.Forms.AnchorStyles.Right)));
			this.groupPanel16.CanvasColor = System.Drawing.SystemColors.Control;
			this.groupPanel16.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.groupPanel16.Controls.Add(this.listIPSVCFG);
			this.groupPanel16.Controls.Add(this.cmdChon);
			this.groupPanel16.Controls.Add(this.labelX64);
			this.groupPanel16.Controls.Add(this.txtIPAddressSVCFG);
			this.groupPanel16.Controls.Add(this.cmdLuuLaiIPCfgSV);
			this.groupPanel16.Controls.Add(this.labelX8);
			this.groupPanel16.Location = new System.Drawing.Point(293, 271);
			this.groupPanel16.Name = "groupPanel16";
			this.groupPanel16.Size = new System.Drawing.Size(613, 179);
			this.groupPanel16.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
			this.groupPanel16.Style.BackColorGradientAngle = 90;
			this.groupPanel16.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
			this.groupPanel16.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel16.Style.BorderBottomWidth = 1;
			this.groupPanel16.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
			this.groupPanel16.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel16.Style.BorderLeftWidth = 1;
			this.groupPanel16.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel16.Style.BorderRightWidth = 1;
			this.groupPanel16.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel16.Style.BorderTopWidth = 1;
			this.groupPanel16.Style.CornerDiameter = 4;
			this.groupPanel16.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
			this.groupPanel16.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
			this.groupPanel16.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
			this.groupPanel16.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
			this.groupPanel16.TabIndex = 2;
			this.groupPanel16.Text = "Thay đổi thông tin";
			// listIPSVCFG
			this.listIPSVCFG.FormattingEnabled = true;
			this.listIPSVCFG.ItemHeight = 17;
			this.listIPSVCFG.Location = new System.Drawing.Point(228, 58);
			this.listIPSVCFG.Name = "listIPSVCFG";
			this.listIPSVCFG.Size = new System.Drawing.Size(193, 89);
			this.listIPSVCFG.TabIndex = 10;
			this.listIPSVCFG.SelectedIndexChanged += new System.EventHandler(this.listIPSVCFG_SelectedIndexChanged);
			// cmdChon
			this.cmdChon.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.cmdChon.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrange;
			this.cmdChon.Location = new System.Drawing.Point(427, 57);
			this.cmdChon.Name = "cmdChon";
			this.cmdChon.Size = new System.Drawing.Size(75, 23);
			this.cmdChon.TabIndex = 8;
			this.cmdChon.Text = "&Chọn";
			this.cmdChon.Click += new System.EventHandler(this.cmdChon_Click);
			// labelX64
            this.labelX64.BackColor = System.Drawing.Color.Transparent;
            this.labelX64.ForeColor = System.Drawing.Color.Black;
			this.labelX64.Location = new System.Drawing.Point(55, 57);
			this.labelX64.Name = "labelX64";
			this.labelX64.Size = new System.Drawing.Size(169, 23);
			this.labelX64.TabIndex = 3;
			this.labelX64.Text = "Chọn địa chỉ IP Adress:";
			// txtIPAddressSVCFG
			this.txtIPAddressSVCFG.Border.Class = "TextBoxBorder";
			this.txtIPAddressSVCFG.Location = new System.Drawing.Point(228, 27);
			this.txtIPAddressSVCFG.Name = "txtIPAddressSVCFG";
			this.txtIPAddressSVCFG.Size = new System.Drawing.Size(193, 25);
			this.txtIPAddressSVCFG.TabIndex = 2;
			this.txtIPAddressSVCFG.WatermarkText = "Chọn địa chỉ IP Address";
			// cmdLuuLaiIPCfgSV
			this.cmdLuuLaiIPCfgSV.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.cmdLuuLaiIPCfgSV.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrange;
			this.cmdLuuLaiIPCfgSV.Location = new System.Drawing.Point(427, 28);
			this.cmdLuuLaiIPCfgSV.Name = "cmdLuuLaiIPCfgSV";
			this.cmdLuuLaiIPCfgSV.Size = new System.Drawing.Size(75, 23);
			this.cmdLuuLaiIPCfgSV.TabIndex = 1;
			this.cmdLuuLaiIPCfgSV.Text = "&Lưu lại";
			this.cmdLuuLaiIPCfgSV.Click += new System.EventHandler(this.cmdLuuLaiIPCfgSV_Click);
			// labelX8
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.ForeColor = System.Drawing.Color.Black;
			this.labelX8.Location = new System.Drawing.Point(55, 28);
			this.labelX8.Name = "labelX8";
			this.labelX8.Size = new System.Drawing.Size(169, 23);
			this.labelX8.TabIndex = 0;
			this.labelX8.Text = "Thay đổi địa chỉ IP Adress:";
			// groupPanel4
			this.groupPanel4.CanvasColor = System.Drawing.SystemColors.Control;
			this.groupPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.groupPanel4.Controls.Add(this.txtChatIP);
			this.groupPanel4.Controls.Add(this.labelX17);
			this.groupPanel4.Controls.Add(this.labelX18);
			this.groupPanel4.Controls.Add(this.txtChatPort);
			this.groupPanel4.Location = new System.Drawing.Point(293, 149);
			this.groupPanel4.Name = "groupPanel4";
			this.groupPanel4.Size = new System.Drawing.Size(290, 116);
			this.groupPanel4.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
			this.groupPanel4.Style.BackColorGradientAngle = 90;
			this.groupPanel4.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
			this.groupPanel4.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel4.Style.BorderBottomWidth = 1;
			this.groupPanel4.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
			this.groupPanel4.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel4.Style.BorderLeftWidth = 1;
			this.groupPanel4.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel4.Style.BorderRightWidth = 1;
			this.groupPanel4.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel4.Style.BorderTopWidth = 1;
			this.groupPanel4.Style.CornerDiameter = 4;
			this.groupPanel4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
			this.groupPanel4.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
			this.groupPanel4.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
			this.groupPanel4.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
			this.groupPanel4.TabIndex = 1;
			this.groupPanel4.Text = "Chat";
			// txtChatIP
            this.txtChatIP.BackColor = System.Drawing.Color.Transparent;
            this.txtChatIP.ForeColor = System.Drawing.Color.Red;
			this.txtChatIP.Location = new System.Drawing.Point(124, 22);
			this.txtChatIP.Name = "txtChatIP";
			this.txtChatIP.Size = new System.Drawing.Size(122, 23);
			this.txtChatIP.TabIndex = 0;
			this.txtChatIP.Text = "IP Address";
			// labelX17
            this.labelX17.BackColor = System.Drawing.Color.Transparent;
            this.labelX17.ForeColor = System.Drawing.Color.Black;
			this.labelX17.Location = new System.Drawing.Point(43, 66);
			this.labelX17.Name = "labelX17";
			this.labelX17.Size = new System.Drawing.Size(57, 23);
			this.labelX17.TabIndex = 0;
			this.labelX17.Text = "Cổng:";
			// labelX18
            this.labelX18.BackColor = System.Drawing.Color.Transparent;
            this.labelX18.ForeColor = System.Drawing.Color.Black;
			this.labelX18.Location = new System.Drawing.Point(43, 22);
			this.labelX18.Name = "labelX18";
			this.labelX18.Size = new System.Drawing.Size(75, 23);
			this.labelX18.TabIndex = 0;
			this.labelX18.Text = "IP Address:";
			// txtChatPort
            this.txtChatPort.BackColor = System.Drawing.Color.Transparent;
            this.txtChatPort.ForeColor = System.Drawing.Color.Red;
			this.txtChatPort.Location = new System.Drawing.Point(124, 66);
			this.txtChatPort.Name = "txtChatPort";
			this.txtChatPort.Size = new System.Drawing.Size(51, 23);
			this.txtChatPort.TabIndex = 0;
			this.txtChatPort.Text = "Cổng";
			// groupPanel3
			this.groupPanel3.CanvasColor = System.Drawing.SystemColors.Control;
			this.groupPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.groupPanel3.Controls.Add(this.txtTransferIP);
			this.groupPanel3.Controls.Add(this.labelX13);
			this.groupPanel3.Controls.Add(this.labelX14);
			this.groupPanel3.Controls.Add(this.txtTransferPort);
			this.groupPanel3.Location = new System.Drawing.Point(16, 149);
			this.groupPanel3.Name = "groupPanel3";
			this.groupPanel3.Size = new System.Drawing.Size(262, 116);
			this.groupPanel3.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
			this.groupPanel3.Style.BackColorGradientAngle = 90;
			this.groupPanel3.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
			this.groupPanel3.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel3.Style.BorderBottomWidth = 1;
			this.groupPanel3.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
			this.groupPanel3.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel3.Style.BorderLeftWidth = 1;
			this.groupPanel3.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel3.Style.BorderRightWidth = 1;
			this.groupPanel3.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel3.Style.BorderTopWidth = 1;
			this.groupPanel3.Style.CornerDiameter = 4;
			this.groupPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
			this.groupPanel3.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
			this.groupPanel3.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
			this.groupPanel3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
			this.groupPanel3.TabIndex = 1;
			this.groupPanel3.Text = "Transfer";
			// txtTransferIP
            this.txtTransferIP.BackColor = System.Drawing.Color.Transparent;
            this.txtTransferIP.ForeColor = System.Drawing.Color.Red;
			this.txtTransferIP.Location = new System.Drawing.Point(106, 22);
			this.txtTransferIP.Name = "txtTransferIP";
			this.txtTransferIP.Size = new System.Drawing.Size(122, 23);
			this.txtTransferIP.TabIndex = 0;
			this.txtTransferIP.Text = "IP Address";
			// labelX13
            this.labelX13.BackColor = System.Drawing.Color.Transparent;
            this.labelX13.ForeColor = System.Drawing.Color.Black;
			this.labelX13.Location = new System.Drawing.Point(25, 66);
			this.labelX13.Name = "labelX13";
			this.labelX13.Size = new System.Drawing.Size(57, 23);
			this.labelX13.TabIndex = 0;
			this.labelX13.Text = "Cổng:";
			// labelX14
            this.labelX14.BackColor = System.Drawing.Color.Transparent;
            this.labelX14.ForeColor = System.Drawing.Color.Black;
			this.labelX14.Location = new System.Drawing.Point(25, 22);
			this.labelX14.Name = "labelX14";
			this.labelX14.Size = new System.Drawing.Size(75, 23);
			this.labelX14.TabIndex = 0;
			this.labelX14.Text = "IP Address:";
			// txtTransferPort
            this.txtTransferPort.BackColor = System.Drawing.Color.Transparent;
            this.txtTransferPort.ForeColor = System.Drawing.Color.Red;
			this.txtTransferPort.Location = new System.Drawing.Point(106, 66);
			this.txtTransferPort.Name = "txtTransferPort";
			this.txtTransferPort.Size = new System.Drawing.Size(51, 23);
			this.txtTransferPort.TabIndex = 0;
			this.txtTransferPort.Text = "Cổng";
			// groupPanel7
			this.groupPanel7.CanvasColor = System.Drawing.SystemColors.Control;
			this.groupPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.groupPanel7.Controls.Add(this.txtOverloadIP);
			this.groupPanel7.Controls.Add(this.labelX29);
			this.groupPanel7.Controls.Add(this.labelX30);
			this.groupPanel7.Controls.Add(this.txtOverLoadPort);
			this.groupPanel7.Location = new System.Drawing.Point(4, 271);
			this.groupPanel7.Name = "groupPanel7";
			this.groupPanel7.Size = new System.Drawing.Size(274, 179);
			this.groupPanel7.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
			this.groupPanel7.Style.BackColorGradientAngle = 90;
			this.groupPanel7.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
			this.groupPanel7.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel7.Style.BorderBottomWidth = 1;
			this.groupPanel7.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
			this.groupPanel7.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel7.Style.BorderLeftWidth = 1;
			this.groupPanel7.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel7.Style.BorderRightWidth = 1;
			this.groupPanel7.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel7.Style.BorderTopWidth = 1;
			this.groupPanel7.Style.CornerDiameter = 4;
			this.groupPanel7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
			this.groupPanel7.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
			this.groupPanel7.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
			this.groupPanel7.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
			this.groupPanel7.TabIndex = 1;
			this.groupPanel7.Text = "Overload";
			// txtOverloadIP
            this.txtOverloadIP.BackColor = System.Drawing.Color.Transparent;
            this.txtOverloadIP.ForeColor = System.Drawing.Color.Red;
			this.txtOverloadIP.Location = new System.Drawing.Point(118, 29);
			this.txtOverloadIP.Name = "txtOverloadIP";
			this.txtOverloadIP.Size = new System.Drawing.Size(122, 23);
			this.txtOverloadIP.TabIndex = 0;
			this.txtOverloadIP.Text = "IP Address";
			// labelX29
            this.labelX29.BackColor = System.Drawing.Color.Transparent;
            this.labelX29.ForeColor = System.Drawing.Color.Black;
			this.labelX29.Location = new System.Drawing.Point(37, 73);
			this.labelX29.Name = "labelX29";
			this.labelX29.Size = new System.Drawing.Size(71, 23);
			this.labelX29.TabIndex = 0;
			this.labelX29.Text = "Precision:";
			// labelX30
            this.labelX30.BackColor = System.Drawing.Color.Transparent;
            this.labelX30.ForeColor = System.Drawing.Color.Black;
			this.labelX30.Location = new System.Drawing.Point(37, 29);
			this.labelX30.Name = "labelX30";
			this.labelX30.Size = new System.Drawing.Size(75, 23);
			this.labelX30.TabIndex = 0;
			this.labelX30.Text = "MaxPlayer:";
			// txtOverLoadPort
            this.txtOverLoadPort.BackColor = System.Drawing.Color.Transparent;
            this.txtOverLoadPort.ForeColor = System.Drawing.Color.Red;
			this.txtOverLoadPort.Location = new System.Drawing.Point(118, 73);
			this.txtOverLoadPort.Name = "txtOverLoadPort";
			this.txtOverLoadPort.Size = new System.Drawing.Size(51, 23);
			this.txtOverLoadPort.TabIndex = 0;
			this.txtOverLoadPort.Text = "Cổng";
			// groupPanel6
			this.groupPanel6.CanvasColor = System.Drawing.SystemColors.Control;
			this.groupPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.groupPanel6.Controls.Add(this.txtGameServerIP);
			this.groupPanel6.Controls.Add(this.labelX25);
			this.groupPanel6.Controls.Add(this.labelX26);
			this.groupPanel6.Controls.Add(this.txtGameServerPort);
			this.groupPanel6.Location = new System.Drawing.Point(599, 151);
			this.groupPanel6.Name = "groupPanel6";
			this.groupPanel6.Size = new System.Drawing.Size(307, 114);
			this.groupPanel6.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
			this.groupPanel6.Style.BackColorGradientAngle = 90;
			this.groupPanel6.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
			this.groupPanel6.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel6.Style.BorderBottomWidth = 1;
			this.groupPanel6.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
			this.groupPanel6.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel6.Style.BorderLeftWidth = 1;
			this.groupPanel6.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel6.Style.BorderRightWidth = 1;
			this.groupPanel6.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel6.Style.BorderTopWidth = 1;
			this.groupPanel6.Style.CornerDiameter = 4;
			this.groupPanel6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
			this.groupPanel6.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
			this.groupPanel6.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
			this.groupPanel6.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
			this.groupPanel6.TabIndex = 1;
			this.groupPanel6.Text = "GameServer";
			// txtGameServerIP
            this.txtGameServerIP.BackColor = System.Drawing.Color.Transparent;
            this.txtGameServerIP.ForeColor = System.Drawing.Color.Red;
			this.txtGameServerIP.Location = new System.Drawing.Point(141, 20);
			this.txtGameServerIP.Name = "txtGameServerIP";
			this.txtGameServerIP.Size = new System.Drawing.Size(122, 23);
			this.txtGameServerIP.TabIndex = 0;
			this.txtGameServerIP.Text = "IP Address";
			// labelX25
            this.labelX25.BackColor = System.Drawing.Color.Transparent;
            this.labelX25.ForeColor = System.Drawing.Color.Black;
			this.labelX25.Location = new System.Drawing.Point(60, 64);
			this.labelX25.Name = "labelX25";
			this.labelX25.Size = new System.Drawing.Size(57, 23);
			this.labelX25.TabIndex = 0;
			this.labelX25.Text = "Cổng:";
			// labelX26
            this.labelX26.BackColor = System.Drawing.Color.Transparent;
            this.labelX26.ForeColor = System.Drawing.Color.Black;
			this.labelX26.Location = new System.Drawing.Point(60, 20);
			this.labelX26.Name = "labelX26";
			this.labelX26.Size = new System.Drawing.Size(75, 23);
			this.labelX26.TabIndex = 0;
			this.labelX26.Text = "IP Address:";
			// txtGameServerPort
            this.txtGameServerPort.BackColor = System.Drawing.Color.Transparent;
            this.txtGameServerPort.ForeColor = System.Drawing.Color.Red;
			this.txtGameServerPort.Location = new System.Drawing.Point(141, 64);
			this.txtGameServerPort.Name = "txtGameServerPort";
			this.txtGameServerPort.Size = new System.Drawing.Size(51, 23);
			this.txtGameServerPort.TabIndex = 0;
			this.txtGameServerPort.Text = "Cổng";
			// groupPanel5
			this.groupPanel5.CanvasColor = System.Drawing.SystemColors.Control;
			this.groupPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.groupPanel5.Controls.Add(this.txtIPTong);
			this.groupPanel5.Controls.Add(this.labelX21);
			this.groupPanel5.Controls.Add(this.labelX22);
			this.groupPanel5.Controls.Add(this.txtPortTong);
			this.groupPanel5.Location = new System.Drawing.Point(599, 18);
			this.groupPanel5.Name = "groupPanel5";
			this.groupPanel5.Size = new System.Drawing.Size(307, 114);
			this.groupPanel5.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
			this.groupPanel5.Style.BackColorGradientAngle = 90;
			this.groupPanel5.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
			this.groupPanel5.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel5.Style.BorderBottomWidth = 1;
			this.groupPanel5.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
			this.groupPanel5.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel5.Style.BorderLeftWidth = 1;
			this.groupPanel5.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel5.Style.BorderRightWidth = 1;
			this.groupPanel5.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel5.Style.BorderTopWidth = 1;
			this.groupPanel5.Style.CornerDiameter = 4;
			this.groupPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
			this.groupPanel5.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
			this.groupPanel5.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
			this.groupPanel5.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
			this.groupPanel5.TabIndex = 1;
			this.groupPanel5.Text = "Tong";
			// txtIPTong
            this.txtIPTong.BackColor = System.Drawing.Color.Transparent;
            this.txtIPTong.ForeColor = System.Drawing.Color.Red;
			this.txtIPTong.Location = new System.Drawing.Point(141, 14);
			this.txtIPTong.Name = "txtIPTong";
			this.txtIPTong.Size = new System.Drawing.Size(122, 23);
			this.txtIPTong.TabIndex = 0;
			this.txtIPTong.Text = "IP Address";
			// labelX21
            this.labelX21.BackColor = System.Drawing.Color.Transparent;
            this.labelX21.ForeColor = System.Drawing.Color.Black;
			this.labelX21.Location = new System.Drawing.Point(60, 58);
			this.labelX21.Name = "labelX21";
			this.labelX21.Size = new System.Drawing.Size(57, 23);
			this.labelX21.TabIndex = 0;
			this.labelX21.Text = "Cổng:";
			// labelX22
            this.labelX22.BackColor = System.Drawing.Color.Transparent;
            this.labelX22.ForeColor = System.Drawing.Color.Black;
			this.labelX22.Location = new System.Drawing.Point(60, 14);
			this.labelX22.Name = "labelX22";
			this.labelX22.Size = new System.Drawing.Size(75, 23);
			this.labelX22.TabIndex = 0;
			this.labelX22.Text = "IP Address:";
			// txtPortTong
            this.txtPortTong.BackColor = System.Drawing.Color.Transparent;
            this.txtPortTong.ForeColor = System.Drawing.Color.Red;
			this.txtPortTong.Location = new System.Drawing.Point(141, 58);
			this.txtPortTong.Name = "txtPortTong";
			this.txtPortTong.Size = new System.Drawing.Size(51, 23);
			this.txtPortTong.TabIndex = 0;
			this.txtPortTong.Text = "Cổng";
			// groupPanel2
			this.groupPanel2.CanvasColor = System.Drawing.SystemColors.Control;
			this.groupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.groupPanel2.Controls.Add(this.txtIPDB);
			this.groupPanel2.Controls.Add(this.labelX9);
			this.groupPanel2.Controls.Add(this.labelX10);
			this.groupPanel2.Controls.Add(this.txtPortDB);
			this.groupPanel2.Location = new System.Drawing.Point(293, 18);
			this.groupPanel2.Name = "groupPanel2";
			this.groupPanel2.Size = new System.Drawing.Size(288, 114);
			this.groupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
			this.groupPanel2.Style.BackColorGradientAngle = 90;
			this.groupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
			this.groupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel2.Style.BorderBottomWidth = 1;
			this.groupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
			this.groupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel2.Style.BorderLeftWidth = 1;
			this.groupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel2.Style.BorderRightWidth = 1;
			this.groupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel2.Style.BorderTopWidth = 1;
			this.groupPanel2.Style.CornerDiameter = 4;
			this.groupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
			this.groupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
			this.groupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
			this.groupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
			this.groupPanel2.TabIndex = 1;
			this.groupPanel2.Text = "Database";
			// txtIPDB
            this.txtIPDB.BackColor = System.Drawing.Color.Transparent;
            this.txtIPDB.ForeColor = System.Drawing.Color.Red;
			this.txtIPDB.Location = new System.Drawing.Point(124, 14);
			this.txtIPDB.Name = "txtIPDB";
			this.txtIPDB.Size = new System.Drawing.Size(122, 23);
			this.txtIPDB.TabIndex = 0;
			this.txtIPDB.Text = "IP Address";
			// labelX9
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.ForeColor = System.Drawing.Color.Black;
			this.labelX9.Location = new System.Drawing.Point(43, 58);
			this.labelX9.Name = "labelX9";
			this.labelX9.Size = new System.Drawing.Size(57, 23);
			this.labelX9.TabIndex = 0;
			this.labelX9.Text = "Cổng:";
			// labelX10
            this.labelX10.BackColor = System.Drawing.Color.Transparent;
            this.labelX10.ForeColor = System.Drawing.Color.Black;
			this.labelX10.Location = new System.Drawing.Point(43, 14);
			this.labelX10.Name = "labelX10";
			this.labelX10.Size = new System.Drawing.Size(75, 23);
			this.labelX10.TabIndex = 0;
			this.labelX10.Text = "IP Address:";
			// txtPortDB
            this.txtPortDB.BackColor = System.Drawing.Color.Transparent;
            this.txtPortDB.ForeColor = System.Drawing.Color.Red;
			this.txtPortDB.Location = new System.Drawing.Point(124, 58);
			this.txtPortDB.Name = "txtPortDB";
			this.txtPortDB.Size = new System.Drawing.Size(51, 23);
			this.txtPortDB.TabIndex = 0;
			this.txtPortDB.Text = "Cổng";
			// groupPanel1
			this.groupPanel1.CanvasColor = System.Drawing.SystemColors.Control;
			this.groupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.groupPanel1.Controls.Add(this.txtIP);
			this.groupPanel1.Controls.Add(this.labelX7);
			this.groupPanel1.Controls.Add(this.labelX6);
			this.groupPanel1.Controls.Add(this.txtCongSVCFG);
			this.groupPanel1.Location = new System.Drawing.Point(16, 18);
			this.groupPanel1.Name = "groupPanel1";
			this.groupPanel1.Size = new System.Drawing.Size(262, 114);
			this.groupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
			this.groupPanel1.Style.BackColorGradientAngle = 90;
			this.groupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
			this.groupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel1.Style.BorderBottomWidth = 1;
			this.groupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
			this.groupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel1.Style.BorderLeftWidth = 1;
			this.groupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel1.Style.BorderRightWidth = 1;
			this.groupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid;
			this.groupPanel1.Style.BorderTopWidth = 1;
			this.groupPanel1.Style.CornerDiameter = 4;
			this.groupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded;
			this.groupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center;
			this.groupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
			this.groupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near;
			this.groupPanel1.TabIndex = 1;
			this.groupPanel1.Text = "Gateway";
			// txtIP
            this.txtIP.BackColor = System.Drawing.Color.Transparent;
            this.txtIP.ForeColor = System.Drawing.Color.Red;
			this.txtIP.Location = new System.Drawing.Point(106, 14);
			this.txtIP.Name = "txtIP";
			this.txtIP.Size = new System.Drawing.Size(122, 23);
			this.txtIP.TabIndex = 0;
			this.txtIP.Text = "IP Address";
			// labelX7
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.ForeColor = System.Drawing.Color.Black;
			this.labelX7.Location = new System.Drawing.Point(25, 58);
			this.labelX7.Name = "labelX7";
			this.labelX7.Size = new System.Drawing.Size(57, 23);
			this.labelX7.TabIndex = 0;
			this.labelX7.Text = "Cổng:";
			// labelX6
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.ForeColor = System.Drawing.Color.Black;
			this.labelX6.Location = new System.Drawing.Point(25, 14);
			this.labelX6.Name = "labelX6";
			this.labelX6.Size = new System.Drawing.Size(75, 23);
			this.labelX6.TabIndex = 0;
			this.labelX6.Text = "IP Address:";
			// txtCongSVCFG
            this.txtCongSVCFG.BackColor = System.Drawing.Color.Transparent;
            this.txtCongSVCFG.ForeColor = System.Drawing.Color.Red;
			this.txtCongSVCFG.Location = new System.Drawing.Point(106, 58);
			this.txtCongSVCFG.Name = "txtCongSVCFG";
        }
    }
}
