#pragma warning disable 1591
using System;
namespace Infragistics.UltraChart.Design {
public partial class ChartWizardPane : System.Windows.Forms.UserControl {
		private void InitializeComponentPart3() {
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(ChartWizardPane));
			// 
			// newLabelControl12
			// 
		this.newLabelControl12.TabIndex = ((int)(resources.GetObject("newLabelControl12.TabIndex")));
		this.newLabelControl12.Text1 = "label3";
		this.newLabelControl12.Text2 = "DS_AxisSettings";
		this.newLabelControl12.Visible = ((bool)(resources.GetObject("newLabelControl12.Visible")));
			// 
			// pictureBox12
			// 
		this.pictureBox12.AccessibleDescription = ((string)(resources.GetObject("pictureBox12.AccessibleDescription")));
		this.pictureBox12.AccessibleName = ((string)(resources.GetObject("pictureBox12.AccessibleName")));
		this.pictureBox12.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("pictureBox12.Anchor")));
		this.pictureBox12.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pictureBox12.BackgroundImage")));
		this.pictureBox12.Cursor = System.Windows.Forms.Cursors.Hand;
		this.pictureBox12.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("pictureBox12.Dock")));
		this.pictureBox12.Enabled = ((bool)(resources.GetObject("pictureBox12.Enabled")));
		this.pictureBox12.Font = ((System.Drawing.Font)(resources.GetObject("pictureBox12.Font")));
		this.pictureBox12.Image = ((System.Drawing.Image)(resources.GetObject("pictureBox12.Image")));
		this.pictureBox12.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("pictureBox12.ImeMode")));
		this.pictureBox12.Location = ((System.Drawing.Point)(resources.GetObject("pictureBox12.Location")));
		this.pictureBox12.Name = "pictureBox12";
		this.pictureBox12.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("pictureBox12.RightToLeft")));
		this.pictureBox12.Size = ((System.Drawing.Size)(resources.GetObject("pictureBox12.Size")));
		this.pictureBox12.SizeMode = ((System.Windows.Forms.PictureBoxSizeMode)(resources.GetObject("pictureBox12.SizeMode")));
		this.pictureBox12.TabIndex = ((int)(resources.GetObject("pictureBox12.TabIndex")));
		this.pictureBox12.TabStop = false;
		this.pictureBox12.Text = resources.GetString("pictureBox12.Text");
		this.pictureBox12.Visible = ((bool)(resources.GetObject("pictureBox12.Visible")));
			// 
			// label5
			// 
		this.label5.AccessibleDescription = ((string)(resources.GetObject("label5.AccessibleDescription")));
		this.label5.AccessibleName = ((string)(resources.GetObject("label5.AccessibleName")));
		this.label5.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("label5.Anchor")));
		this.label5.AutoSize = ((bool)(resources.GetObject("label5.AutoSize")));
		this.label5.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("label5.Dock")));
		this.label5.Enabled = ((bool)(resources.GetObject("label5.Enabled")));
		this.label5.Font = ((System.Drawing.Font)(resources.GetObject("label5.Font")));
		this.label5.Image = ((System.Drawing.Image)(resources.GetObject("label5.Image")));
		this.label5.ImageAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("label5.ImageAlign")));
		this.label5.ImageIndex = ((int)(resources.GetObject("label5.ImageIndex")));
		this.label5.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("label5.ImeMode")));
		this.label5.Location = ((System.Drawing.Point)(resources.GetObject("label5.Location")));
		this.label5.Name = "label5";
		this.label5.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("label5.RightToLeft")));
		this.label5.Size = ((System.Drawing.Size)(resources.GetObject("label5.Size")));
		this.label5.TabIndex = ((int)(resources.GetObject("label5.TabIndex")));
		this.label5.Text = resources.GetString("label5.Text");
		this.label5.TextAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("label5.TextAlign")));
		this.label5.Visible = ((bool)(resources.GetObject("label5.Visible")));
			// 
			// pictureBox4
			// 
		this.pictureBox4.AccessibleDescription = ((string)(resources.GetObject("pictureBox4.AccessibleDescription")));
		this.pictureBox4.AccessibleName = ((string)(resources.GetObject("pictureBox4.AccessibleName")));
		this.pictureBox4.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("pictureBox4.Anchor")));
		this.pictureBox4.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pictureBox4.BackgroundImage")));
		this.pictureBox4.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("pictureBox4.Dock")));
		this.pictureBox4.Enabled = ((bool)(resources.GetObject("pictureBox4.Enabled")));
		this.pictureBox4.Font = ((System.Drawing.Font)(resources.GetObject("pictureBox4.Font")));
		this.pictureBox4.Image = ((System.Drawing.Image)(resources.GetObject("pictureBox4.Image")));
		this.pictureBox4.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("pictureBox4.ImeMode")));
		this.pictureBox4.Location = ((System.Drawing.Point)(resources.GetObject("pictureBox4.Location")));
		this.pictureBox4.Name = "pictureBox4";
		this.pictureBox4.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("pictureBox4.RightToLeft")));
		this.pictureBox4.Size = ((System.Drawing.Size)(resources.GetObject("pictureBox4.Size")));
		this.pictureBox4.SizeMode = ((System.Windows.Forms.PictureBoxSizeMode)(resources.GetObject("pictureBox4.SizeMode")));
		this.pictureBox4.TabIndex = ((int)(resources.GetObject("pictureBox4.TabIndex")));
		this.pictureBox4.TabStop = false;
		this.pictureBox4.Text = resources.GetString("pictureBox4.Text");
		this.pictureBox4.Visible = ((bool)(resources.GetObject("pictureBox4.Visible")));
			// 
			// roundRectTextBox1
			// 
		this.roundRectTextBox1.AccessibleDescription = ((string)(resources.GetObject("roundRectTextBox1.AccessibleDescription")));
		this.roundRectTextBox1.AccessibleName = ((string)(resources.GetObject("roundRectTextBox1.AccessibleName")));
		this.roundRectTextBox1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("roundRectTextBox1.Anchor")));
		this.roundRectTextBox1.AutoScroll = ((bool)(resources.GetObject("roundRectTextBox1.AutoScroll")));
		this.roundRectTextBox1.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("roundRectTextBox1.AutoScrollMargin")));
		this.roundRectTextBox1.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("roundRectTextBox1.AutoScrollMinSize")));
		this.roundRectTextBox1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("roundRectTextBox1.BackgroundImage")));
		this.roundRectTextBox1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("roundRectTextBox1.Dock")));
		this.roundRectTextBox1.Enabled = ((bool)(resources.GetObject("roundRectTextBox1.Enabled")));
		this.roundRectTextBox1.Font = ((System.Drawing.Font)(resources.GetObject("roundRectTextBox1.Font")));
		this.roundRectTextBox1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("roundRectTextBox1.ImeMode")));
		this.roundRectTextBox1.Location = ((System.Drawing.Point)(resources.GetObject("roundRectTextBox1.Location")));
		this.roundRectTextBox1.Name = "roundRectTextBox1";
		this.roundRectTextBox1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("roundRectTextBox1.RightToLeft")));
		this.roundRectTextBox1.Size = ((System.Drawing.Size)(resources.GetObject("roundRectTextBox1.Size")));
		this.roundRectTextBox1.TabIndex = ((int)(resources.GetObject("roundRectTextBox1.TabIndex")));
		this.roundRectTextBox1.Visible = ((bool)(resources.GetObject("roundRectTextBox1.Visible")));
			// 
			// panel48
			// 
		this.panel48.AccessibleDescription = ((string)(resources.GetObject("panel48.AccessibleDescription")));
		this.panel48.AccessibleName = ((string)(resources.GetObject("panel48.AccessibleName")));
		this.panel48.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel48.Anchor")));
		this.panel48.AutoScroll = ((bool)(resources.GetObject("panel48.AutoScroll")));
		this.panel48.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel48.AutoScrollMargin")));
		this.panel48.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel48.AutoScrollMinSize")));
		this.panel48.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel48.BackgroundImage")));
		this.panel48.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel48.Dock")));
		this.panel48.Enabled = ((bool)(resources.GetObject("panel48.Enabled")));
		this.panel48.Font = ((System.Drawing.Font)(resources.GetObject("panel48.Font")));
		this.panel48.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel48.ImeMode")));
		this.panel48.Location = ((System.Drawing.Point)(resources.GetObject("panel48.Location")));
		this.panel48.Name = "panel48";
		this.panel48.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel48.RightToLeft")));
		this.panel48.Size = ((System.Drawing.Size)(resources.GetObject("panel48.Size")));
		this.panel48.TabIndex = ((int)(resources.GetObject("panel48.TabIndex")));
		this.panel48.Text = resources.GetString("panel48.Text");
		this.panel48.Visible = ((bool)(resources.GetObject("panel48.Visible")));
			// 
			// listBox4
			// 
		this.listBox4.AccessibleDescription = ((string)(resources.GetObject("listBox4.AccessibleDescription")));
		this.listBox4.AccessibleName = ((string)(resources.GetObject("listBox4.AccessibleName")));
		this.listBox4.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("listBox4.Anchor")));
		this.listBox4.AutoScroll = ((bool)(resources.GetObject("listBox4.AutoScroll")));
		this.listBox4.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("listBox4.AutoScrollMargin")));
		this.listBox4.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("listBox4.AutoScrollMinSize")));
		this.listBox4.BackColor = System.Drawing.SystemColors.Window;
		this.listBox4.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("listBox4.BackgroundImage")));
		this.listBox4.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("listBox4.Dock")));
		this.listBox4.Enabled = ((bool)(resources.GetObject("listBox4.Enabled")));
		this.listBox4.Font = ((System.Drawing.Font)(resources.GetObject("listBox4.Font")));
		this.listBox4.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("listBox4.ImeMode")));
		this.listBox4.Location = ((System.Drawing.Point)(resources.GetObject("listBox4.Location")));
		this.listBox4.Name = "listBox4";
		this.listBox4.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("listBox4.RightToLeft")));
		this.listBox4.Size = ((System.Drawing.Size)(resources.GetObject("listBox4.Size")));
		this.listBox4.TabIndex = ((int)(resources.GetObject("listBox4.TabIndex")));
		this.listBox4.Visible = ((bool)(resources.GetObject("listBox4.Visible")));
			// 
			// panel47
			// 
		this.panel47.AccessibleDescription = ((string)(resources.GetObject("panel47.AccessibleDescription")));
		this.panel47.AccessibleName = ((string)(resources.GetObject("panel47.AccessibleName")));
		this.panel47.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel47.Anchor")));
		this.panel47.AutoScroll = ((bool)(resources.GetObject("panel47.AutoScroll")));
		this.panel47.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel47.AutoScrollMargin")));
		this.panel47.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel47.AutoScrollMinSize")));
		this.panel47.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel47.BackgroundImage")));
		this.panel47.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel47.Dock")));
		this.panel47.Enabled = ((bool)(resources.GetObject("panel47.Enabled")));
		this.panel47.Font = ((System.Drawing.Font)(resources.GetObject("panel47.Font")));
		this.panel47.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel47.ImeMode")));
		this.panel47.Location = ((System.Drawing.Point)(resources.GetObject("panel47.Location")));
		this.panel47.Name = "panel47";
		this.panel47.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel47.RightToLeft")));
		this.panel47.Size = ((System.Drawing.Size)(resources.GetObject("panel47.Size")));
		this.panel47.TabIndex = ((int)(resources.GetObject("panel47.TabIndex")));
		this.panel47.Text = resources.GetString("panel47.Text");
		this.panel47.Visible = ((bool)(resources.GetObject("panel47.Visible")));
			// 
			// panel45
			// 
		this.panel45.AccessibleDescription = ((string)(resources.GetObject("panel45.AccessibleDescription")));
		this.panel45.AccessibleName = ((string)(resources.GetObject("panel45.AccessibleName")));
		this.panel45.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel45.Anchor")));
		this.panel45.AutoScroll = ((bool)(resources.GetObject("panel45.AutoScroll")));
		this.panel45.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel45.AutoScrollMargin")));
		this.panel45.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel45.AutoScrollMinSize")));
		this.panel45.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel45.BackgroundImage")));
		this.panel45.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel45.Dock")));
		this.panel45.Enabled = ((bool)(resources.GetObject("panel45.Enabled")));
		this.panel45.Font = ((System.Drawing.Font)(resources.GetObject("panel45.Font")));
		this.panel45.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel45.ImeMode")));
		this.panel45.Location = ((System.Drawing.Point)(resources.GetObject("panel45.Location")));
		this.panel45.Name = "panel45";
		this.panel45.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel45.RightToLeft")));
		this.panel45.Size = ((System.Drawing.Size)(resources.GetObject("panel45.Size")));
		this.panel45.TabIndex = ((int)(resources.GetObject("panel45.TabIndex")));
		this.panel45.Text = resources.GetString("panel45.Text");
		this.panel45.Visible = ((bool)(resources.GetObject("panel45.Visible")));
			// 
			// newLabelControl11
			// 
		this.newLabelControl11.AccessibleDescription = ((string)(resources.GetObject("newLabelControl11.AccessibleDescription")));
		this.newLabelControl11.AccessibleName = ((string)(resources.GetObject("newLabelControl11.AccessibleName")));
		this.newLabelControl11.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("newLabelControl11.Anchor")));
		this.newLabelControl11.AutoScroll = ((bool)(resources.GetObject("newLabelControl11.AutoScroll")));
		this.newLabelControl11.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("newLabelControl11.AutoScrollMargin")));
		this.newLabelControl11.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("newLabelControl11.AutoScrollMinSize")));
		this.newLabelControl11.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("newLabelControl11.BackgroundImage")));
		this.newLabelControl11.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("newLabelControl11.Dock")));
		this.newLabelControl11.Enabled = ((bool)(resources.GetObject("newLabelControl11.Enabled")));
		this.newLabelControl11.Font = ((System.Drawing.Font)(resources.GetObject("newLabelControl11.Font")));
		this.newLabelControl11.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("newLabelControl11.ImeMode")));
		this.newLabelControl11.Location = ((System.Drawing.Point)(resources.GetObject("newLabelControl11.Location")));
		this.newLabelControl11.Name = "newLabelControl11";
		this.newLabelControl11.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("newLabelControl11.RightToLeft")));
		this.newLabelControl11.Size = ((System.Drawing.Size)(resources.GetObject("newLabelControl11.Size")));
		this.newLabelControl11.TabIndex = ((int)(resources.GetObject("newLabelControl11.TabIndex")));
		this.newLabelControl11.Text1 = "Primary Axes";
		this.newLabelControl11.Text2 = "label2";
		this.newLabelControl11.Visible = ((bool)(resources.GetObject("newLabelControl11.Visible")));
			// 
			// panel41
			// 
		this.panel41.AccessibleDescription = ((string)(resources.GetObject("panel41.AccessibleDescription")));
		this.panel41.AccessibleName = ((string)(resources.GetObject("panel41.AccessibleName")));
		this.panel41.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel41.Anchor")));
		this.panel41.AutoScroll = ((bool)(resources.GetObject("panel41.AutoScroll")));
		this.panel41.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel41.AutoScrollMargin")));
		this.panel41.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel41.AutoScrollMinSize")));
		this.panel41.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel41.BackgroundImage")));
		this.panel41.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel41.Dock")));
		this.panel41.Enabled = ((bool)(resources.GetObject("panel41.Enabled")));
		this.panel41.Font = ((System.Drawing.Font)(resources.GetObject("panel41.Font")));
		this.panel41.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel41.ImeMode")));
		this.panel41.Location = ((System.Drawing.Point)(resources.GetObject("panel41.Location")));
		this.panel41.Name = "panel41";
		this.panel41.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel41.RightToLeft")));
		this.panel41.Size = ((System.Drawing.Size)(resources.GetObject("panel41.Size")));
		this.panel41.TabIndex = ((int)(resources.GetObject("panel41.TabIndex")));
		this.panel41.Text = resources.GetString("panel41.Text");
		this.panel41.Visible = ((bool)(resources.GetObject("panel41.Visible")));
			// 
			// splitter7
			// 
		this.splitter7.AccessibleDescription = ((string)(resources.GetObject("splitter7.AccessibleDescription")));
		this.splitter7.AccessibleName = ((string)(resources.GetObject("splitter7.AccessibleName")));
		this.splitter7.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("splitter7.Anchor")));
		this.splitter7.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("splitter7.BackgroundImage")));
		this.splitter7.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("splitter7.Dock")));
		this.splitter7.Enabled = ((bool)(resources.GetObject("splitter7.Enabled")));
		this.splitter7.Font = ((System.Drawing.Font)(resources.GetObject("splitter7.Font")));
		this.splitter7.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("splitter7.ImeMode")));
		this.splitter7.Location = ((System.Drawing.Point)(resources.GetObject("splitter7.Location")));
		this.splitter7.MinExtra = ((int)(resources.GetObject("splitter7.MinExtra")));
		this.splitter7.MinSize = ((int)(resources.GetObject("splitter7.MinSize")));
		this.splitter7.Name = "splitter7";
		this.splitter7.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("splitter7.RightToLeft")));
		this.splitter7.Size = ((System.Drawing.Size)(resources.GetObject("splitter7.Size")));
		this.splitter7.TabIndex = ((int)(resources.GetObject("splitter7.TabIndex")));
		this.splitter7.TabStop = false;
		this.splitter7.Visible = ((bool)(resources.GetObject("splitter7.Visible")));
			// 
			// splitter6
			// 
		this.splitter6.AccessibleDescription = ((string)(resources.GetObject("splitter6.AccessibleDescription")));
		this.splitter6.AccessibleName = ((string)(resources.GetObject("splitter6.AccessibleName")));
		this.splitter6.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("splitter6.Anchor")));
		this.splitter6.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("splitter6.BackgroundImage")));
		this.splitter6.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("splitter6.Dock")));
		this.splitter6.Enabled = ((bool)(resources.GetObject("splitter6.Enabled")));
		this.splitter6.Font = ((System.Drawing.Font)(resources.GetObject("splitter6.Font")));
		this.splitter6.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("splitter6.ImeMode")));
		this.splitter6.Location = ((System.Drawing.Point)(resources.GetObject("splitter6.Location")));
		this.splitter6.MinExtra = ((int)(resources.GetObject("splitter6.MinExtra")));
		this.splitter6.MinSize = ((int)(resources.GetObject("splitter6.MinSize")));
		this.splitter6.Name = "splitter6";
		this.splitter6.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("splitter6.RightToLeft")));
		this.splitter6.Size = ((System.Drawing.Size)(resources.GetObject("splitter6.Size")));
		this.splitter6.TabIndex = ((int)(resources.GetObject("splitter6.TabIndex")));
		this.splitter6.TabStop = false;
		this.splitter6.Visible = ((bool)(resources.GetObject("splitter6.Visible")));
			// 
			// panel42
			// 
		this.panel42.AccessibleDescription = ((string)(resources.GetObject("panel42.AccessibleDescription")));
		this.panel42.AccessibleName = ((string)(resources.GetObject("panel42.AccessibleName")));
		this.panel42.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel42.Anchor")));
		this.panel42.AutoScroll = ((bool)(resources.GetObject("panel42.AutoScroll")));
		this.panel42.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel42.AutoScrollMargin")));
		this.panel42.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel42.AutoScrollMinSize")));
		this.panel42.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel42.BackgroundImage")));
		this.panel42.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel42.Dock")));
		this.panel42.Enabled = ((bool)(resources.GetObject("panel42.Enabled")));
		this.panel42.Font = ((System.Drawing.Font)(resources.GetObject("panel42.Font")));
		this.panel42.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel42.ImeMode")));
		this.panel42.Location = ((System.Drawing.Point)(resources.GetObject("panel42.Location")));
		this.panel42.Name = "panel42";
		this.panel42.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel42.RightToLeft")));
		this.panel42.Size = ((System.Drawing.Size)(resources.GetObject("panel42.Size")));
		this.panel42.TabIndex = ((int)(resources.GetObject("panel42.TabIndex")));
		this.panel42.Text = resources.GetString("panel42.Text");
		this.panel42.Visible = ((bool)(resources.GetObject("panel42.Visible")));
			// 
			// colormodel
			// 
		this.colormodel.AccessibleDescription = ((string)(resources.GetObject("colormodel.AccessibleDescription")));
		this.colormodel.AccessibleName = ((string)(resources.GetObject("colormodel.AccessibleName")));
		this.colormodel.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("colormodel.Anchor")));
		this.colormodel.AutoScroll = ((bool)(resources.GetObject("colormodel.AutoScroll")));
		this.colormodel.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("colormodel.AutoScrollMargin")));
		this.colormodel.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("colormodel.AutoScrollMinSize")));
		this.colormodel.BackColor = System.Drawing.SystemColors.Window;
		this.colormodel.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("colormodel.BackgroundImage")));
		this.colormodel.Controls.AddRange(new System.Windows.Forms.Control[] {
																					   this.panel29});
		this.colormodel.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("colormodel.Dock")));
		this.colormodel.Enabled = ((bool)(resources.GetObject("colormodel.Enabled")));
		this.colormodel.Font = ((System.Drawing.Font)(resources.GetObject("colormodel.Font")));
		this.colormodel.ImageIndex = ((int)(resources.GetObject("colormodel.ImageIndex")));
		this.colormodel.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("colormodel.ImeMode")));
		this.colormodel.Location = ((System.Drawing.Point)(resources.GetObject("colormodel.Location")));
		this.colormodel.Name = "colormodel";
		this.colormodel.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("colormodel.RightToLeft")));
		this.colormodel.Size = ((System.Drawing.Size)(resources.GetObject("colormodel.Size")));
		this.colormodel.TabIndex = ((int)(resources.GetObject("colormodel.TabIndex")));
		this.colormodel.Text = resources.GetString("colormodel.Text");
		this.colormodel.ToolTipText = resources.GetString("colormodel.ToolTipText");
		this.colormodel.Visible = ((bool)(resources.GetObject("colormodel.Visible")));
			// 
			// panel29
			// 
		this.panel29.AccessibleDescription = ((string)(resources.GetObject("panel29.AccessibleDescription")));
		this.panel29.AccessibleName = ((string)(resources.GetObject("panel29.AccessibleName")));
		this.panel29.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel29.Anchor")));
		this.panel29.AutoScroll = ((bool)(resources.GetObject("panel29.AutoScroll")));
		this.panel29.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel29.AutoScrollMargin")));
		this.panel29.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel29.AutoScrollMinSize")));
		this.panel29.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel29.BackgroundImage")));
		this.panel29.Controls.AddRange(new System.Windows.Forms.Control[] {
																				this.panel34,
																				this.panel33,
																				this.panel32,
																				this.panel31,
																				this.panel30});
		this.panel29.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel29.Dock")));
		this.panel29.Enabled = ((bool)(resources.GetObject("panel29.Enabled")));
		this.panel29.Font = ((System.Drawing.Font)(resources.GetObject("panel29.Font")));
		this.panel29.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel29.ImeMode")));
		this.panel29.Location = ((System.Drawing.Point)(resources.GetObject("panel29.Location")));
		this.panel29.Name = "panel29";
		this.panel29.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel29.RightToLeft")));
		this.panel29.Size = ((System.Drawing.Size)(resources.GetObject("panel29.Size")));
		this.panel29.TabIndex = ((int)(resources.GetObject("panel29.TabIndex")));
		this.panel29.Text = resources.GetString("panel29.Text");
		this.panel29.Visible = ((bool)(resources.GetObject("panel29.Visible")));
			// 
			// panel34
			// 
		this.panel34.AccessibleDescription = ((string)(resources.GetObject("panel34.AccessibleDescription")));
		this.panel34.AccessibleName = ((string)(resources.GetObject("panel34.AccessibleName")));
		this.panel34.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel34.Anchor")));
		this.panel34.AutoScroll = ((bool)(resources.GetObject("panel34.AutoScroll")));
		this.panel34.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel34.AutoScrollMargin")));
		this.panel34.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel34.AutoScrollMinSize")));
		this.panel34.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel34.BackgroundImage")));
		this.panel34.Controls.AddRange(new System.Windows.Forms.Control[] {
																				this.panel36,
																				this.splitter4,
																				this.panel35});
		this.panel34.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel34.Dock")));
		this.panel34.Enabled = ((bool)(resources.GetObject("panel34.Enabled")));
		this.panel34.Font = ((System.Drawing.Font)(resources.GetObject("panel34.Font")));
		this.panel34.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel34.ImeMode")));
		this.panel34.Location = ((System.Drawing.Point)(resources.GetObject("panel34.Location")));
		this.panel34.Name = "panel34";
		this.panel34.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel34.RightToLeft")));
		this.panel34.Size = ((System.Drawing.Size)(resources.GetObject("panel34.Size")));
		this.panel34.TabIndex = ((int)(resources.GetObject("panel34.TabIndex")));
		this.panel34.Text = resources.GetString("panel34.Text");
		this.panel34.Visible = ((bool)(resources.GetObject("panel34.Visible")));
			// 
			// panel36
			// 
		this.panel36.AccessibleDescription = ((string)(resources.GetObject("panel36.AccessibleDescription")));
		this.panel36.AccessibleName = ((string)(resources.GetObject("panel36.AccessibleName")));
		this.panel36.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel36.Anchor")));
		this.panel36.AutoScroll = ((bool)(resources.GetObject("panel36.AutoScroll")));
		this.panel36.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel36.AutoScrollMargin")));
		this.panel36.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel36.AutoScrollMinSize")));
		this.panel36.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel36.BackgroundImage")));
		this.panel36.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel36.Dock")));
		this.panel36.Enabled = ((bool)(resources.GetObject("panel36.Enabled")));
		this.panel36.Font = ((System.Drawing.Font)(resources.GetObject("panel36.Font")));
		this.panel36.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel36.ImeMode")));
		this.panel36.Location = ((System.Drawing.Point)(resources.GetObject("panel36.Location")));
		this.panel36.Name = "panel36";
		this.panel36.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel36.RightToLeft")));
		this.panel36.Size = ((System.Drawing.Size)(resources.GetObject("panel36.Size")));
		this.panel36.TabIndex = ((int)(resources.GetObject("panel36.TabIndex")));
		this.panel36.Text = resources.GetString("panel36.Text");
		this.panel36.Visible = ((bool)(resources.GetObject("panel36.Visible")));
			// 
			// splitter4
			// 
		this.splitter4.AccessibleDescription = ((string)(resources.GetObject("splitter4.AccessibleDescription")));
		this.splitter4.AccessibleName = ((string)(resources.GetObject("splitter4.AccessibleName")));
		this.splitter4.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("splitter4.Anchor")));
		this.splitter4.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("splitter4.BackgroundImage")));
		this.splitter4.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("splitter4.Dock")));
		this.splitter4.Enabled = ((bool)(resources.GetObject("splitter4.Enabled")));
		this.splitter4.Font = ((System.Drawing.Font)(resources.GetObject("splitter4.Font")));
		this.splitter4.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("splitter4.ImeMode")));
		this.splitter4.Location = ((System.Drawing.Point)(resources.GetObject("splitter4.Location")));
		this.splitter4.MinExtra = ((int)(resources.GetObject("splitter4.MinExtra")));
		this.splitter4.MinSize = ((int)(resources.GetObject("splitter4.MinSize")));
		this.splitter4.Name = "splitter4";
		this.splitter4.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("splitter4.RightToLeft")));
		this.splitter4.Size = ((System.Drawing.Size)(resources.GetObject("splitter4.Size")));
		this.splitter4.TabIndex = ((int)(resources.GetObject("splitter4.TabIndex")));
		this.splitter4.TabStop = false;
		this.splitter4.Visible = ((bool)(resources.GetObject("splitter4.Visible")));
			// 
			// panel35
			// 
		this.panel35.AccessibleDescription = ((string)(resources.GetObject("panel35.AccessibleDescription")));
		this.panel35.AccessibleName = ((string)(resources.GetObject("panel35.AccessibleName")));
		this.panel35.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel35.Anchor")));
		this.panel35.AutoScroll = ((bool)(resources.GetObject("panel35.AutoScroll")));
		this.panel35.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel35.AutoScrollMargin")));
		this.panel35.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel35.AutoScrollMinSize")));
		this.panel35.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel35.BackgroundImage")));
		this.panel35.Controls.AddRange(new System.Windows.Forms.Control[] {
																				this.roundRectGroupBox4,
																				this.panel9,
																				this.newLabelControl6,
																				this.newLabelControl7,
																				this.pictureBox5});
		this.panel35.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel35.Dock")));
		this.panel35.Enabled = ((bool)(resources.GetObject("panel35.Enabled")));
		this.panel35.Font = ((System.Drawing.Font)(resources.GetObject("panel35.Font")));
		this.panel35.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel35.ImeMode")));
		this.panel35.Location = ((System.Drawing.Point)(resources.GetObject("panel35.Location")));
		this.panel35.Name = "panel35";
		this.panel35.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel35.RightToLeft")));
		this.panel35.Size = ((System.Drawing.Size)(resources.GetObject("panel35.Size")));
		this.panel35.TabIndex = ((int)(resources.GetObject("panel35.TabIndex")));
		this.panel35.Text = resources.GetString("panel35.Text");
		this.panel35.Visible = ((bool)(resources.GetObject("panel35.Visible")));
			// 
			// roundRectGroupBox4
			// 
		this.roundRectGroupBox4.AccessibleDescription = ((string)(resources.GetObject("roundRectGroupBox4.AccessibleDescription")));
		this.roundRectGroupBox4.AccessibleName = ((string)(resources.GetObject("roundRectGroupBox4.AccessibleName")));
		this.roundRectGroupBox4.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("roundRectGroupBox4.Anchor")));
		this.roundRectGroupBox4.AutoScroll = ((bool)(resources.GetObject("roundRectGroupBox4.AutoScroll")));
		this.roundRectGroupBox4.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("roundRectGroupBox4.AutoScrollMargin")));
		this.roundRectGroupBox4.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("roundRectGroupBox4.AutoScrollMinSize")));
		this.roundRectGroupBox4.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("roundRectGroupBox4.BackgroundImage")));
		this.roundRectGroupBox4.Controls.AddRange(new System.Windows.Forms.Control[] {
																						  this.ultraColorPicker2,
																						  this.newLabelControl9,
																						  this.ultraColorPicker1,
																						  this.newLabelControl8});
		this.roundRectGroupBox4.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("roundRectGroupBox4.Dock")));
		this.roundRectGroupBox4.Enabled = ((bool)(resources.GetObject("roundRectGroupBox4.Enabled")));
		this.roundRectGroupBox4.Font = ((System.Drawing.Font)(resources.GetObject("roundRectGroupBox4.Font")));
		this.roundRectGroupBox4.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("roundRectGroupBox4.ImeMode")));
		this.roundRectGroupBox4.Location = ((System.Drawing.Point)(resources.GetObject("roundRectGroupBox4.Location")));
		this.roundRectGroupBox4.Name = "roundRectGroupBox4";
		this.roundRectGroupBox4.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("roundRectGroupBox4.RightToLeft")));
		this.roundRectGroupBox4.Roundness = 5;
		this.roundRectGroupBox4.Size = ((System.Drawing.Size)(resources.GetObject("roundRectGroupBox4.Size")));
		this.roundRectGroupBox4.TabIndex = ((int)(resources.GetObject("roundRectGroupBox4.TabIndex")));
		this.roundRectGroupBox4.Text = resources.GetString("roundRectGroupBox4.Text");
		this.roundRectGroupBox4.TitleText = "";
		this.roundRectGroupBox4.UserLayerIndex = null;
		this.roundRectGroupBox4.Visible = ((bool)(resources.GetObject("roundRectGroupBox4.Visible")));
			// 
			// ultraColorPicker2
			// 
		this.ultraColorPicker2.AccessibleDescription = ((string)(resources.GetObject("ultraColorPicker2.AccessibleDescription")));
		this.ultraColorPicker2.AccessibleName = ((string)(resources.GetObject("ultraColorPicker2.AccessibleName")));
		this.ultraColorPicker2.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("ultraColorPicker2.Anchor")));
		this.ultraColorPicker2.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("ultraColorPicker2.BackgroundImage")));
		this.ultraColorPicker2.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("ultraColorPicker2.Dock")));
		this.ultraColorPicker2.Enabled = ((bool)(resources.GetObject("ultraColorPicker2.Enabled")));
		this.ultraColorPicker2.Font = ((System.Drawing.Font)(resources.GetObject("ultraColorPicker2.Font")));
		this.ultraColorPicker2.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("ultraColorPicker2.ImeMode")));
		this.ultraColorPicker2.Location = ((System.Drawing.Point)(resources.GetObject("ultraColorPicker2.Location")));
		this.ultraColorPicker2.Name = "ultraColorPicker2";
		this.ultraColorPicker2.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("ultraColorPicker2.RightToLeft")));
		this.ultraColorPicker2.Size = ((System.Drawing.Size)(resources.GetObject("ultraColorPicker2.Size")));
		this.ultraColorPicker2.TabIndex = ((int)(resources.GetObject("ultraColorPicker2.TabIndex")));
		this.ultraColorPicker2.Text = resources.GetString("ultraColorPicker2.Text");
		this.ultraColorPicker2.Visible = ((bool)(resources.GetObject("ultraColorPicker2.Visible")));
		this.ultraColorPicker2.ColorChanged += new System.EventHandler(this.ultraColorPicker2_ColorChanged);
			// 
			// newLabelControl9
			// 
		this.newLabelControl9.AccessibleDescription = ((string)(resources.GetObject("newLabelControl9.AccessibleDescription")));
		this.newLabelControl9.AccessibleName = ((string)(resources.GetObject("newLabelControl9.AccessibleName")));
		this.newLabelControl9.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("newLabelControl9.Anchor")));
		this.newLabelControl9.AutoScroll = ((bool)(resources.GetObject("newLabelControl9.AutoScroll")));
		this.newLabelControl9.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("newLabelControl9.AutoScrollMargin")));
		this.newLabelControl9.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("newLabelControl9.AutoScrollMinSize")));
		this.newLabelControl9.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("newLabelControl9.BackgroundImage")));
		this.newLabelControl9.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("newLabelControl9.Dock")));
		this.newLabelControl9.Enabled = ((bool)(resources.GetObject("newLabelControl9.Enabled")));
		this.newLabelControl9.Font = ((System.Drawing.Font)(resources.GetObject("newLabelControl9.Font")));
		this.newLabelControl9.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("newLabelControl9.ImeMode")));
		this.newLabelControl9.Location = ((System.Drawing.Point)(resources.GetObject("newLabelControl9.Location")));
		this.newLabelControl9.Name = "newLabelControl9";
		this.newLabelControl9.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("newLabelControl9.RightToLeft")));
		this.newLabelControl9.Size = ((System.Drawing.Size)(resources.GetObject("newLabelControl9.Size")));
		this.newLabelControl9.TabIndex = ((int)(resources.GetObject("newLabelControl9.TabIndex")));
		this.newLabelControl9.Text1 = "End Color";
		this.newLabelControl9.Text2 = "Please select end color of color palette";
		this.newLabelControl9.Visible = ((bool)(resources.GetObject("newLabelControl9.Visible")));
			// 
			// ultraColorPicker1
			// 
		this.ultraColorPicker1.AccessibleDescription = ((string)(resources.GetObject("ultraColorPicker1.AccessibleDescription")));
		this.ultraColorPicker1.AccessibleName = ((string)(resources.GetObject("ultraColorPicker1.AccessibleName")));
		this.ultraColorPicker1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("ultraColorPicker1.Anchor")));
		this.ultraColorPicker1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("ultraColorPicker1.BackgroundImage")));
		this.ultraColorPicker1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("ultraColorPicker1.Dock")));
		this.ultraColorPicker1.Enabled = ((bool)(resources.GetObject("ultraColorPicker1.Enabled")));
		this.ultraColorPicker1.Font = ((System.Drawing.Font)(resources.GetObject("ultraColorPicker1.Font")));
		this.ultraColorPicker1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("ultraColorPicker1.ImeMode")));
		this.ultraColorPicker1.Location = ((System.Drawing.Point)(resources.GetObject("ultraColorPicker1.Location")));
		this.ultraColorPicker1.Name = "ultraColorPicker1";
		this.ultraColorPicker1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("ultraColorPicker1.RightToLeft")));
		this.ultraColorPicker1.Size = ((System.Drawing.Size)(resources.GetObject("ultraColorPicker1.Size")));
		this.ultraColorPicker1.TabIndex = ((int)(resources.GetObject("ultraColorPicker1.TabIndex")));
		this.ultraColorPicker1.Text = resources.GetString("ultraColorPicker1.Text");
		this.ultraColorPicker1.Visible = ((bool)(resources.GetObject("ultraColorPicker1.Visible")));
		this.ultraColorPicker1.ColorChanged += new System.EventHandler(this.ultraColorPicker1_ColorChanged);
			// 
			// newLabelControl8
			// 
		this.newLabelControl8.AccessibleDescription = ((string)(resources.GetObject("newLabelControl8.AccessibleDescription")));
		this.newLabelControl8.AccessibleName = ((string)(resources.GetObject("newLabelControl8.AccessibleName")));
		this.newLabelControl8.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("newLabelControl8.Anchor")));
		this.newLabelControl8.AutoScroll = ((bool)(resources.GetObject("newLabelControl8.AutoScroll")));
		this.newLabelControl8.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("newLabelControl8.AutoScrollMargin")));
		this.newLabelControl8.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("newLabelControl8.AutoScrollMinSize")));
		this.newLabelControl8.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("newLabelControl8.BackgroundImage")));
		this.newLabelControl8.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("newLabelControl8.Dock")));
		this.newLabelControl8.Enabled = ((bool)(resources.GetObject("newLabelControl8.Enabled")));
		this.newLabelControl8.Font = ((System.Drawing.Font)(resources.GetObject("newLabelControl8.Font")));
		this.newLabelControl8.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("newLabelControl8.ImeMode")));
		this.newLabelControl8.Location = ((System.Drawing.Point)(resources.GetObject("newLabelControl8.Location")));
		this.newLabelControl8.Name = "newLabelControl8";
		this.newLabelControl8.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("newLabelControl8.RightToLeft")));
		this.newLabelControl8.Size = ((System.Drawing.Size)(resources.GetObject("newLabelControl8.Size")));
		this.newLabelControl8.TabIndex = ((int)(resources.GetObject("newLabelControl8.TabIndex")));
		this.newLabelControl8.Text1 = "Start Color";
		this.newLabelControl8.Text2 = "Please select start color of color palette";
		this.newLabelControl8.Visible = ((bool)(resources.GetObject("newLabelControl8.Visible")));
			// 
			// panel9
			// 
		this.panel9.AccessibleDescription = ((string)(resources.GetObject("panel9.AccessibleDescription")));
		this.panel9.AccessibleName = ((string)(resources.GetObject("panel9.AccessibleName")));
		this.panel9.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel9.Anchor")));
		this.panel9.AutoScroll = ((bool)(resources.GetObject("panel9.AutoScroll")));
		this.panel9.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel9.AutoScrollMargin")));
		this.panel9.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel9.AutoScrollMinSize")));
		this.panel9.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel9.BackgroundImage")));
		this.panel9.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.listBox3,
																				  this.splitter5,
																				  this.listBox2});
		this.panel9.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel9.Dock")));
		this.panel9.Enabled = ((bool)(resources.GetObject("panel9.Enabled")));
		this.panel9.Font = ((System.Drawing.Font)(resources.GetObject("panel9.Font")));
		this.panel9.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel9.ImeMode")));
		this.panel9.Location = ((System.Drawing.Point)(resources.GetObject("panel9.Location")));
		this.panel9.Name = "panel9";
		this.panel9.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel9.RightToLeft")));
		this.panel9.Size = ((System.Drawing.Size)(resources.GetObject("panel9.Size")));
		this.panel9.TabIndex = ((int)(resources.GetObject("panel9.TabIndex")));
		this.panel9.Text = resources.GetString("panel9.Text");
		this.panel9.Visible = ((bool)(resources.GetObject("panel9.Visible")));
			// 
			// listBox3
			// 
		this.listBox3.AccessibleDescription = ((string)(resources.GetObject("listBox3.AccessibleDescription")));
		this.listBox3.AccessibleName = ((string)(resources.GetObject("listBox3.AccessibleName")));
		this.listBox3.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("listBox3.Anchor")));
		this.listBox3.AutoScroll = ((bool)(resources.GetObject("listBox3.AutoScroll")));
		this.listBox3.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("listBox3.AutoScrollMargin")));
		this.listBox3.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("listBox3.AutoScrollMinSize")));
		this.listBox3.BackColor = System.Drawing.SystemColors.Window;
		this.listBox3.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("listBox3.BackgroundImage")));
		this.listBox3.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("listBox3.Dock")));
		this.listBox3.Enabled = ((bool)(resources.GetObject("listBox3.Enabled")));
		this.listBox3.Font = ((System.Drawing.Font)(resources.GetObject("listBox3.Font")));
		this.listBox3.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("listBox3.ImeMode")));
		this.listBox3.Location = ((System.Drawing.Point)(resources.GetObject("listBox3.Location")));
		this.listBox3.Name = "listBox3";
		this.listBox3.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("listBox3.RightToLeft")));
		this.listBox3.Size = ((System.Drawing.Size)(resources.GetObject("listBox3.Size")));
		this.listBox3.TabIndex = ((int)(resources.GetObject("listBox3.TabIndex")));
		this.listBox3.Visible = ((bool)(resources.GetObject("listBox3.Visible")));
			// 
			// splitter5
			// 
		this.splitter5.AccessibleDescription = ((string)(resources.GetObject("splitter5.AccessibleDescription")));
		this.splitter5.AccessibleName = ((string)(resources.GetObject("splitter5.AccessibleName")));
		this.splitter5.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("splitter5.Anchor")));
		this.splitter5.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("splitter5.BackgroundImage")));
		this.splitter5.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("splitter5.Dock")));
		this.splitter5.Enabled = ((bool)(resources.GetObject("splitter5.Enabled")));
		this.splitter5.Font = ((System.Drawing.Font)(resources.GetObject("splitter5.Font")));
		this.splitter5.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("splitter5.ImeMode")));
		this.splitter5.Location = ((System.Drawing.Point)(resources.GetObject("splitter5.Location")));
		this.splitter5.MinExtra = ((int)(resources.GetObject("splitter5.MinExtra")));
		this.splitter5.MinSize = ((int)(resources.GetObject("splitter5.MinSize")));
		this.splitter5.Name = "splitter5";
		this.splitter5.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("splitter5.RightToLeft")));
		this.splitter5.Size = ((System.Drawing.Size)(resources.GetObject("splitter5.Size")));
		this.splitter5.TabIndex = ((int)(resources.GetObject("splitter5.TabIndex")));
		this.splitter5.TabStop = false;
		this.splitter5.Visible = ((bool)(resources.GetObject("splitter5.Visible")));
			// 
			// listBox2
			// 
		this.listBox2.AccessibleDescription = ((string)(resources.GetObject("listBox2.AccessibleDescription")));
		this.listBox2.AccessibleName = ((string)(resources.GetObject("listBox2.AccessibleName")));
		this.listBox2.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("listBox2.Anchor")));
		this.listBox2.AutoScroll = ((bool)(resources.GetObject("listBox2.AutoScroll")));
		this.listBox2.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("listBox2.AutoScrollMargin")));
		this.listBox2.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("listBox2.AutoScrollMinSize")));
		this.listBox2.BackColor = System.Drawing.SystemColors.Window;
		this.listBox2.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("listBox2.BackgroundImage")));
		this.listBox2.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("listBox2.Dock")));
		this.listBox2.Enabled = ((bool)(resources.GetObject("listBox2.Enabled")));
		this.listBox2.Font = ((System.Drawing.Font)(resources.GetObject("listBox2.Font")));
		this.listBox2.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("listBox2.ImeMode")));
		this.listBox2.Location = ((System.Drawing.Point)(resources.GetObject("listBox2.Location")));
		this.listBox2.Name = "listBox2";
		this.listBox2.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("listBox2.RightToLeft")));
		this.listBox2.Size = ((System.Drawing.Size)(resources.GetObject("listBox2.Size")));
		this.listBox2.TabIndex = ((int)(resources.GetObject("listBox2.TabIndex")));
		this.listBox2.Visible = ((bool)(resources.GetObject("listBox2.Visible")));
		}
}
}
#pragma warning restore 1591
