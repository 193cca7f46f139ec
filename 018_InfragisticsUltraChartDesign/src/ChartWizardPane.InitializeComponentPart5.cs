/*
 * Lays out the controls under the charttitle and chartdata containers, nesting panels, splitters
 * and labels, and takes most of their settings from the ChartWizardPane resources.
 */
#region Using directives

using System;
using System.Windows.Forms;
using System.Drawing;
using System.Resources;
using System.Data;
using System.ComponentModel.Design;
using System.Text;
using System.Runtime;


using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

using Infragistics.WebUI.UltraWebChart;
using Infragistics.UltraChart.Core;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Shared;

using Infragistics.UltraChart.Design.Win;
using Infragistics.UltraChart.Shared.Styles;



using System.Data.SqlClient;
using System.Data;

using Infragistics.WebUI.UltraWebChart;
using Infragistics.UltraChart.Render;
using Infragistics.UltraChart.Core.Layout;

using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Appearance;


#endregion

namespace Infragistics.UltraChart.Design
{
	public partial class ChartWizardPane : System.Windows.Forms.UserControl
	{

		#region style initializers
		/// <summary>
		/// Every GetObject result is cast to its property's type. A missing key returns null, so
		/// unboxing it to bool, int or a struct throws. The title captions in Text1 are literal
		/// strings, not resource lookups.
		/// </summary>
		private void InitializeComponentPart5()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(ChartWizardPane));
			Infragistics.UltraChart.Resources.Appearance.PaintElement paintelement1 = new Infragistics.UltraChart.Resources.Appearance.PaintElement();
			Infragistics.UltraChart.Resources.Appearance.PaintElement paintelement2 = new Infragistics.UltraChart.Resources.Appearance.PaintElement();
			Infragistics.UltraChart.Resources.Appearance.PaintElement paintelement3 = new Infragistics.UltraChart.Resources.Appearance.PaintElement();
			Infragistics.UltraChart.Resources.Appearance.PaintElement paintelement4 = new Infragistics.UltraChart.Resources.Appearance.PaintElement();
			// 
			// charttitle
			// 
			this.charttitle.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("charttitle.AutoScrollMinSize")));
			this.charttitle.BackColor = System.Drawing.SystemColors.Window;
			this.charttitle.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("charttitle.BackgroundImage")));
			this.charttitle.Controls.AddRange(new System.Windows.Forms.Control[] {
																					 this.panel21});
			this.charttitle.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("charttitle.Dock")));
			this.charttitle.Enabled = ((bool)(resources.GetObject("charttitle.Enabled")));
			this.charttitle.Font = ((System.Drawing.Font)(resources.GetObject("charttitle.Font")));
			this.charttitle.ImageIndex = ((int)(resources.GetObject("charttitle.ImageIndex")));
			this.charttitle.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("charttitle.ImeMode")));
			this.charttitle.Location = ((System.Drawing.Point)(resources.GetObject("charttitle.Location")));
			this.charttitle.Name = "charttitle";
			this.charttitle.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("charttitle.RightToLeft")));
			this.charttitle.Size = ((System.Drawing.Size)(resources.GetObject("charttitle.Size")));
			this.charttitle.TabIndex = ((int)(resources.GetObject("charttitle.TabIndex")));
			this.charttitle.Text = resources.GetString("charttitle.Text");
			this.charttitle.ToolTipText = resources.GetString("charttitle.ToolTipText");
			this.charttitle.Visible = ((bool)(resources.GetObject("charttitle.Visible")));
			// 
			// panel21
			// 
			this.panel21.AccessibleDescription = ((string)(resources.GetObject("panel21.AccessibleDescription")));
			this.panel21.AccessibleName = ((string)(resources.GetObject("panel21.AccessibleName")));
			this.panel21.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel21.Anchor")));
			this.panel21.AutoScroll = ((bool)(resources.GetObject("panel21.AutoScroll")));
			this.panel21.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel21.AutoScrollMargin")));
			this.panel21.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel21.AutoScrollMinSize")));
			this.panel21.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel21.BackgroundImage")));
			this.panel21.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.panel22,
																				  this.panel25,
																				  this.panel26,
																				  this.panel27,
																				  this.panel28});
			this.panel21.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel21.Dock")));
			this.panel21.Enabled = ((bool)(resources.GetObject("panel21.Enabled")));
			this.panel21.Font = ((System.Drawing.Font)(resources.GetObject("panel21.Font")));
			this.panel21.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel21.ImeMode")));
			this.panel21.Location = ((System.Drawing.Point)(resources.GetObject("panel21.Location")));
			this.panel21.Name = "panel21";
			this.panel21.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel21.RightToLeft")));
			this.panel21.Size = ((System.Drawing.Size)(resources.GetObject("panel21.Size")));
			this.panel21.TabIndex = ((int)(resources.GetObject("panel21.TabIndex")));
			this.panel21.Text = resources.GetString("panel21.Text");
			this.panel21.Visible = ((bool)(resources.GetObject("panel21.Visible")));
			// 
			// panel22
			// 
			this.panel22.AccessibleDescription = ((string)(resources.GetObject("panel22.AccessibleDescription")));
			this.panel22.AccessibleName = ((string)(resources.GetObject("panel22.AccessibleName")));
			this.panel22.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel22.Anchor")));
			this.panel22.AutoScroll = ((bool)(resources.GetObject("panel22.AutoScroll")));
			this.panel22.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel22.AutoScrollMargin")));
			this.panel22.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel22.AutoScrollMinSize")));
			this.panel22.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel22.BackgroundImage")));
			this.panel22.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.panel23,
																				  this.splitter3,
																				  this.panel24});
			this.panel22.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel22.Dock")));
			this.panel22.Enabled = ((bool)(resources.GetObject("panel22.Enabled")));
			this.panel22.Font = ((System.Drawing.Font)(resources.GetObject("panel22.Font")));
			this.panel22.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel22.ImeMode")));
			this.panel22.Location = ((System.Drawing.Point)(resources.GetObject("panel22.Location")));
			this.panel22.Name = "panel22";
			this.panel22.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel22.RightToLeft")));
			this.panel22.Size = ((System.Drawing.Size)(resources.GetObject("panel22.Size")));
			this.panel22.TabIndex = ((int)(resources.GetObject("panel22.TabIndex")));
			this.panel22.Text = resources.GetString("panel22.Text");
			this.panel22.Visible = ((bool)(resources.GetObject("panel22.Visible")));
			// 
			// panel23
			// 
			this.panel23.AccessibleDescription = ((string)(resources.GetObject("panel23.AccessibleDescription")));
			this.panel23.AccessibleName = ((string)(resources.GetObject("panel23.AccessibleName")));
			this.panel23.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel23.Anchor")));
			this.panel23.AutoScroll = ((bool)(resources.GetObject("panel23.AutoScroll")));
			this.panel23.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel23.AutoScrollMargin")));
			this.panel23.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel23.AutoScrollMinSize")));
			this.panel23.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel23.BackgroundImage")));
			this.panel23.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel23.Dock")));
			this.panel23.Enabled = ((bool)(resources.GetObject("panel23.Enabled")));
			this.panel23.Font = ((System.Drawing.Font)(resources.GetObject("panel23.Font")));
			this.panel23.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel23.ImeMode")));
			this.panel23.Location = ((System.Drawing.Point)(resources.GetObject("panel23.Location")));
			this.panel23.Name = "panel23";
			this.panel23.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel23.RightToLeft")));
			this.panel23.Size = ((System.Drawing.Size)(resources.GetObject("panel23.Size")));
			this.panel23.TabIndex = ((int)(resources.GetObject("panel23.TabIndex")));
			this.panel23.Text = resources.GetString("panel23.Text");
			this.panel23.Visible = ((bool)(resources.GetObject("panel23.Visible")));
			// 
			// splitter3
			// 
			this.splitter3.AccessibleDescription = ((string)(resources.GetObject("splitter3.AccessibleDescription")));
			this.splitter3.AccessibleName = ((string)(resources.GetObject("splitter3.AccessibleName")));
			this.splitter3.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("splitter3.Anchor")));
			this.splitter3.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("splitter3.BackgroundImage")));
			this.splitter3.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("splitter3.Dock")));
			this.splitter3.Enabled = ((bool)(resources.GetObject("splitter3.Enabled")));
			this.splitter3.Font = ((System.Drawing.Font)(resources.GetObject("splitter3.Font")));
			this.splitter3.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("splitter3.ImeMode")));
			this.splitter3.Location = ((System.Drawing.Point)(resources.GetObject("splitter3.Location")));
			this.splitter3.MinExtra = ((int)(resources.GetObject("splitter3.MinExtra")));
			this.splitter3.MinSize = ((int)(resources.GetObject("splitter3.MinSize")));
			this.splitter3.Name = "splitter3";
			this.splitter3.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("splitter3.RightToLeft")));
			this.splitter3.Size = ((System.Drawing.Size)(resources.GetObject("splitter3.Size")));
			this.splitter3.TabIndex = ((int)(resources.GetObject("splitter3.TabIndex")));
			this.splitter3.TabStop = false;
			this.splitter3.Visible = ((bool)(resources.GetObject("splitter3.Visible")));
			// 
			// panel24
			// 
			this.panel24.AccessibleDescription = ((string)(resources.GetObject("panel24.AccessibleDescription")));
			this.panel24.AccessibleName = ((string)(resources.GetObject("panel24.AccessibleName")));
			this.panel24.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel24.Anchor")));
			this.panel24.AutoScroll = ((bool)(resources.GetObject("panel24.AutoScroll")));
			this.panel24.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel24.AutoScrollMargin")));
			this.panel24.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel24.AutoScrollMinSize")));
			this.panel24.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel24.BackgroundImage")));
			this.panel24.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.pictureBox16,
																				  this.label6,
																				  this.pictureBox15,
																				  this.newLabelControl2,
																				  this.titleWithFont1,
																				  this.titleWithFont2,
																				  this.titleWithFont3,
																				  this.titleWithFont4,
																				  this.newLabelControl3,
																				  this.newLabelControl4,
																				  this.newLabelControl5});
			this.panel24.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel24.Dock")));
			this.panel24.Enabled = ((bool)(resources.GetObject("panel24.Enabled")));
			this.panel24.Font = ((System.Drawing.Font)(resources.GetObject("panel24.Font")));
			this.panel24.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel24.ImeMode")));
			this.panel24.Location = ((System.Drawing.Point)(resources.GetObject("panel24.Location")));
			this.panel24.Name = "panel24";
			this.panel24.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel24.RightToLeft")));
			this.panel24.Size = ((System.Drawing.Size)(resources.GetObject("panel24.Size")));
			this.panel24.TabIndex = ((int)(resources.GetObject("panel24.TabIndex")));
			this.panel24.Text = resources.GetString("panel24.Text");
			this.panel24.Visible = ((bool)(resources.GetObject("panel24.Visible")));
			// 
			// pictureBox16
			// 
			this.pictureBox16.AccessibleDescription = ((string)(resources.GetObject("pictureBox16.AccessibleDescription")));
			this.pictureBox16.AccessibleName = ((string)(resources.GetObject("pictureBox16.AccessibleName")));
			this.pictureBox16.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("pictureBox16.Anchor")));
			this.pictureBox16.BackColor = System.Drawing.Color.Transparent;
			this.pictureBox16.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pictureBox16.BackgroundImage")));
			this.pictureBox16.Cursor = System.Windows.Forms.Cursors.Hand;
			this.pictureBox16.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("pictureBox16.Dock")));
			this.pictureBox16.Enabled = ((bool)(resources.GetObject("pictureBox16.Enabled")));
			this.pictureBox16.Font = ((System.Drawing.Font)(resources.GetObject("pictureBox16.Font")));
			this.pictureBox16.Image = ((System.Drawing.Bitmap)(resources.GetObject("pictureBox16.Image")));
			this.pictureBox16.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("pictureBox16.ImeMode")));
			this.pictureBox16.Location = ((System.Drawing.Point)(resources.GetObject("pictureBox16.Location")));
			this.pictureBox16.Name = "pictureBox16";
			this.pictureBox16.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("pictureBox16.RightToLeft")));
			this.pictureBox16.Size = ((System.Drawing.Size)(resources.GetObject("pictureBox16.Size")));
			this.pictureBox16.SizeMode = ((System.Windows.Forms.PictureBoxSizeMode)(resources.GetObject("pictureBox16.SizeMode")));
			this.pictureBox16.TabIndex = ((int)(resources.GetObject("pictureBox16.TabIndex")));
			this.pictureBox16.TabStop = false;
			this.pictureBox16.Text = resources.GetString("pictureBox16.Text");
			this.pictureBox16.Visible = ((bool)(resources.GetObject("pictureBox16.Visible")));
			// 
			// label6
			// 
			this.label6.AccessibleDescription = ((string)(resources.GetObject("label6.AccessibleDescription")));
			this.label6.AccessibleName = ((string)(resources.GetObject("label6.AccessibleName")));
			this.label6.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("label6.Anchor")));
			this.label6.AutoSize = ((bool)(resources.GetObject("label6.AutoSize")));
			this.label6.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("label6.Dock")));
			this.label6.Enabled = ((bool)(resources.GetObject("label6.Enabled")));
			this.label6.Font = ((System.Drawing.Font)(resources.GetObject("label6.Font")));
			this.label6.Image = ((System.Drawing.Image)(resources.GetObject("label6.Image")));
			this.label6.ImageAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("label6.ImageAlign")));
			this.label6.ImageIndex = ((int)(resources.GetObject("label6.ImageIndex")));
			this.label6.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("label6.ImeMode")));
			this.label6.Location = ((System.Drawing.Point)(resources.GetObject("label6.Location")));
			this.label6.Name = "label6";
			this.label6.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("label6.RightToLeft")));
			this.label6.Size = ((System.Drawing.Size)(resources.GetObject("label6.Size")));
			this.label6.TabIndex = ((int)(resources.GetObject("label6.TabIndex")));
			this.label6.Text = resources.GetString("label6.Text");
			this.label6.TextAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("label6.TextAlign")));
			this.label6.Visible = ((bool)(resources.GetObject("label6.Visible")));
			// 
			// pictureBox15
			// 
			this.pictureBox15.AccessibleDescription = ((string)(resources.GetObject("pictureBox15.AccessibleDescription")));
			this.pictureBox15.AccessibleName = ((string)(resources.GetObject("pictureBox15.AccessibleName")));
			this.pictureBox15.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("pictureBox15.Anchor")));
			this.pictureBox15.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pictureBox15.BackgroundImage")));
			this.pictureBox15.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("pictureBox15.Dock")));
			this.pictureBox15.Enabled = ((bool)(resources.GetObject("pictureBox15.Enabled")));
			this.pictureBox15.Font = ((System.Drawing.Font)(resources.GetObject("pictureBox15.Font")));
			this.pictureBox15.Image = ((System.Drawing.Bitmap)(resources.GetObject("pictureBox15.Image")));
			this.pictureBox15.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("pictureBox15.ImeMode")));
			this.pictureBox15.Location = ((System.Drawing.Point)(resources.GetObject("pictureBox15.Location")));
			this.pictureBox15.Name = "pictureBox15";
			this.pictureBox15.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("pictureBox15.RightToLeft")));
			this.pictureBox15.Size = ((System.Drawing.Size)(resources.GetObject("pictureBox15.Size")));
			this.pictureBox15.SizeMode = ((System.Windows.Forms.PictureBoxSizeMode)(resources.GetObject("pictureBox15.SizeMode")));
			this.pictureBox15.TabIndex = ((int)(resources.GetObject("pictureBox15.TabIndex")));
			this.pictureBox15.TabStop = false;
			this.pictureBox15.Text = resources.GetString("pictureBox15.Text");
			this.pictureBox15.Visible = ((bool)(resources.GetObject("pictureBox15.Visible")));
			// 
			// newLabelControl2
			// 
			this.newLabelControl2.AccessibleDescription = ((string)(resources.GetObject("newLabelControl2.AccessibleDescription")));
			this.newLabelControl2.AccessibleName = ((string)(resources.GetObject("newLabelControl2.AccessibleName")));
			this.newLabelControl2.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("newLabelControl2.Anchor")));
			this.newLabelControl2.AutoScroll = ((bool)(resources.GetObject("newLabelControl2.AutoScroll")));
			this.newLabelControl2.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("newLabelControl2.AutoScrollMargin")));
			this.newLabelControl2.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("newLabelControl2.AutoScrollMinSize")));
			this.newLabelControl2.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("newLabelControl2.BackgroundImage")));
			this.newLabelControl2.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("newLabelControl2.Dock")));
			this.newLabelControl2.Enabled = ((bool)(resources.GetObject("newLabelControl2.Enabled")));
			this.newLabelControl2.Font = ((System.Drawing.Font)(resources.GetObject("newLabelControl2.Font")));
			this.newLabelControl2.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("newLabelControl2.ImeMode")));
			this.newLabelControl2.Location = ((System.Drawing.Point)(resources.GetObject("newLabelControl2.Location")));
			this.newLabelControl2.Name = "newLabelControl2";
			this.newLabelControl2.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("newLabelControl2.RightToLeft")));
			this.newLabelControl2.Size = ((System.Drawing.Size)(resources.GetObject("newLabelControl2.Size")));
			this.newLabelControl2.TabIndex = ((int)(resources.GetObject("newLabelControl2.TabIndex")));
			this.newLabelControl2.Text1 = "Top Title";
			this.newLabelControl2.Text2 = "label2";
			this.newLabelControl2.Visible = ((bool)(resources.GetObject("newLabelControl2.Visible")));
			// 
			// titleWithFont1
			// 
			this.titleWithFont1.AccessibleDescription = ((string)(resources.GetObject("titleWithFont1.AccessibleDescription")));
			this.titleWithFont1.AccessibleName = ((string)(resources.GetObject("titleWithFont1.AccessibleName")));
			this.titleWithFont1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("titleWithFont1.Anchor")));
			this.titleWithFont1.AutoScroll = ((bool)(resources.GetObject("titleWithFont1.AutoScroll")));
			this.titleWithFont1.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("titleWithFont1.AutoScrollMargin")));
			this.titleWithFont1.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("titleWithFont1.AutoScrollMinSize")));
			this.titleWithFont1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("titleWithFont1.BackgroundImage")));
			this.titleWithFont1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("titleWithFont1.Dock")));
			this.titleWithFont1.Enabled = ((bool)(resources.GetObject("titleWithFont1.Enabled")));
			this.titleWithFont1.Font = ((System.Drawing.Font)(resources.GetObject("titleWithFont1.Font")));
			this.titleWithFont1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("titleWithFont1.ImeMode")));
			this.titleWithFont1.Location = ((System.Drawing.Point)(resources.GetObject("titleWithFont1.Location")));
			this.titleWithFont1.Name = "titleWithFont1";
			paintelement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.Gradient;
			paintelement1.Fill = System.Drawing.Color.FromArgb(((System.Byte)(221)), ((System.Byte)(235)), ((System.Byte)(254)));
			paintelement1.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.ForwardDiagonal;
			paintelement1.FillStopColor = System.Drawing.Color.FromArgb(((System.Byte)(128)), ((System.Byte)(168)), ((System.Byte)(225)));
			this.titleWithFont1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("titleWithFont1.RightToLeft")));
			this.titleWithFont1.SelectedObject = null;
			this.titleWithFont1.Size = ((System.Drawing.Size)(resources.GetObject("titleWithFont1.Size")));
			this.titleWithFont1.TabIndex = ((int)(resources.GetObject("titleWithFont1.TabIndex")));
			this.titleWithFont1.Visible = ((bool)(resources.GetObject("titleWithFont1.Visible")));
			// 
			// titleWithFont2
			// 
			this.titleWithFont2.AccessibleDescription = ((string)(resources.GetObject("titleWithFont2.AccessibleDescription")));
			this.titleWithFont2.AccessibleName = ((string)(resources.GetObject("titleWithFont2.AccessibleName")));
			this.titleWithFont2.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("titleWithFont2.Anchor")));
			this.titleWithFont2.AutoScroll = ((bool)(resources.GetObject("titleWithFont2.AutoScroll")));
			this.titleWithFont2.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("titleWithFont2.AutoScrollMargin")));
			this.titleWithFont2.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("titleWithFont2.AutoScrollMinSize")));
			this.titleWithFont2.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("titleWithFont2.BackgroundImage")));
			this.titleWithFont2.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("titleWithFont2.Dock")));
			this.titleWithFont2.Enabled = ((bool)(resources.GetObject("titleWithFont2.Enabled")));
			this.titleWithFont2.Font = ((System.Drawing.Font)(resources.GetObject("titleWithFont2.Font")));
			this.titleWithFont2.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("titleWithFont2.ImeMode")));
			this.titleWithFont2.Location = ((System.Drawing.Point)(resources.GetObject("titleWithFont2.Location")));
			this.titleWithFont2.Name = "titleWithFont2";
			paintelement2.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.Gradient;
			paintelement2.Fill = System.Drawing.Color.FromArgb(((System.Byte)(221)), ((System.Byte)(235)), ((System.Byte)(254)));
			paintelement2.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.ForwardDiagonal;
			paintelement2.FillStopColor = System.Drawing.Color.FromArgb(((System.Byte)(128)), ((System.Byte)(168)), ((System.Byte)(225)));
			this.titleWithFont2.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("titleWithFont2.RightToLeft")));
			this.titleWithFont2.SelectedObject = null;
			this.titleWithFont2.Size = ((System.Drawing.Size)(resources.GetObject("titleWithFont2.Size")));
			this.titleWithFont2.TabIndex = ((int)(resources.GetObject("titleWithFont2.TabIndex")));
			this.titleWithFont2.Visible = ((bool)(resources.GetObject("titleWithFont2.Visible")));
			// 
			// titleWithFont3
			// 
			this.titleWithFont3.AccessibleDescription = ((string)(resources.GetObject("titleWithFont3.AccessibleDescription")));
			this.titleWithFont3.AccessibleName = ((string)(resources.GetObject("titleWithFont3.AccessibleName")));
			this.titleWithFont3.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("titleWithFont3.Anchor")));
			this.titleWithFont3.AutoScroll = ((bool)(resources.GetObject("titleWithFont3.AutoScroll")));
			this.titleWithFont3.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("titleWithFont3.AutoScrollMargin")));
			this.titleWithFont3.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("titleWithFont3.AutoScrollMinSize")));
			this.titleWithFont3.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("titleWithFont3.BackgroundImage")));
			this.titleWithFont3.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("titleWithFont3.Dock")));
			this.titleWithFont3.Enabled = ((bool)(resources.GetObject("titleWithFont3.Enabled")));
			this.titleWithFont3.Font = ((System.Drawing.Font)(resources.GetObject("titleWithFont3.Font")));
			this.titleWithFont3.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("titleWithFont3.ImeMode")));
			this.titleWithFont3.Location = ((System.Drawing.Point)(resources.GetObject("titleWithFont3.Location")));
			this.titleWithFont3.Name = "titleWithFont3";
			paintelement3.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.Gradient;
			paintelement3.Fill = System.Drawing.Color.FromArgb(((System.Byte)(221)), ((System.Byte)(235)), ((System.Byte)(254)));
			paintelement3.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.ForwardDiagonal;
			paintelement3.FillStopColor = System.Drawing.Color.FromArgb(((System.Byte)(128)), ((System.Byte)(168)), ((System.Byte)(225)));
			this.titleWithFont3.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("titleWithFont3.RightToLeft")));
			this.titleWithFont3.SelectedObject = null;
			this.titleWithFont3.Size = ((System.Drawing.Size)(resources.GetObject("titleWithFont3.Size")));
			this.titleWithFont3.TabIndex = ((int)(resources.GetObject("titleWithFont3.TabIndex")));
			this.titleWithFont3.Visible = ((bool)(resources.GetObject("titleWithFont3.Visible")));
			// 
			// titleWithFont4
			// 
			this.titleWithFont4.AccessibleDescription = ((string)(resources.GetObject("titleWithFont4.AccessibleDescription")));
			this.titleWithFont4.AccessibleName = ((string)(resources.GetObject("titleWithFont4.AccessibleName")));
			this.titleWithFont4.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("titleWithFont4.Anchor")));
			this.titleWithFont4.AutoScroll = ((bool)(resources.GetObject("titleWithFont4.AutoScroll")));
			this.titleWithFont4.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("titleWithFont4.AutoScrollMargin")));
			this.titleWithFont4.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("titleWithFont4.AutoScrollMinSize")));
			this.titleWithFont4.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("titleWithFont4.BackgroundImage")));
			this.titleWithFont4.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("titleWithFont4.Dock")));
			this.titleWithFont4.Enabled = ((bool)(resources.GetObject("titleWithFont4.Enabled")));
			this.titleWithFont4.Font = ((System.Drawing.Font)(resources.GetObject("titleWithFont4.Font")));
			this.titleWithFont4.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("titleWithFont4.ImeMode")));
			this.titleWithFont4.Location = ((System.Drawing.Point)(resources.GetObject("titleWithFont4.Location")));
			this.titleWithFont4.Name = "titleWithFont4";
			paintelement4.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.Gradient;
			paintelement4.Fill = System.Drawing.Color.FromArgb(((System.Byte)(221)), ((System.Byte)(235)), ((System.Byte)(254)));
			paintelement4.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.ForwardDiagonal;
			paintelement4.FillStopColor = System.Drawing.Color.FromArgb(((System.Byte)(128)), ((System.Byte)(168)), ((System.Byte)(225)));
			this.titleWithFont4.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("titleWithFont4.RightToLeft")));
			this.titleWithFont4.SelectedObject = null;
			this.titleWithFont4.Size = ((System.Drawing.Size)(resources.GetObject("titleWithFont4.Size")));
			this.titleWithFont4.TabIndex = ((int)(resources.GetObject("titleWithFont4.TabIndex")));
			this.titleWithFont4.Visible = ((bool)(resources.GetObject("titleWithFont4.Visible")));
			// 
			// newLabelControl3
			// 
			this.newLabelControl3.AccessibleDescription = ((string)(resources.GetObject("newLabelControl3.AccessibleDescription")));
			this.newLabelControl3.AccessibleName = ((string)(resources.GetObject("newLabelControl3.AccessibleName")));
			this.newLabelControl3.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("newLabelControl3.Anchor")));
			this.newLabelControl3.AutoScroll = ((bool)(resources.GetObject("newLabelControl3.AutoScroll")));
			this.newLabelControl3.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("newLabelControl3.AutoScrollMargin")));
			this.newLabelControl3.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("newLabelControl3.AutoScrollMinSize")));
			this.newLabelControl3.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("newLabelControl3.BackgroundImage")));
			this.newLabelControl3.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("newLabelControl3.Dock")));
			this.newLabelControl3.Enabled = ((bool)(resources.GetObject("newLabelControl3.Enabled")));
			this.newLabelControl3.Font = ((System.Drawing.Font)(resources.GetObject("newLabelControl3.Font")));
			this.newLabelControl3.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("newLabelControl3.ImeMode")));
			this.newLabelControl3.Location = ((System.Drawing.Point)(resources.GetObject("newLabelControl3.Location")));
			this.newLabelControl3.Name = "newLabelControl3";
			this.newLabelControl3.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("newLabelControl3.RightToLeft")));
			this.newLabelControl3.Size = ((System.Drawing.Size)(resources.GetObject("newLabelControl3.Size")));
			this.newLabelControl3.TabIndex = ((int)(resources.GetObject("newLabelControl3.TabIndex")));
			this.newLabelControl3.Text1 = "Bottom Title";
			this.newLabelControl3.Text2 = "label2";
			this.newLabelControl3.Visible = ((bool)(resources.GetObject("newLabelControl3.Visible")));
			// 
			// newLabelControl4
			// 
			this.newLabelControl4.AccessibleDescription = ((string)(resources.GetObject("newLabelControl4.AccessibleDescription")));
			this.newLabelControl4.AccessibleName = ((string)(resources.GetObject("newLabelControl4.AccessibleName")));
			this.newLabelControl4.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("newLabelControl4.Anchor")));
			this.newLabelControl4.AutoScroll = ((bool)(resources.GetObject("newLabelControl4.AutoScroll")));
			this.newLabelControl4.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("newLabelControl4.AutoScrollMargin")));
			this.newLabelControl4.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("newLabelControl4.AutoScrollMinSize")));
			this.newLabelControl4.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("newLabelControl4.BackgroundImage")));
			this.newLabelControl4.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("newLabelControl4.Dock")));
			this.newLabelControl4.Enabled = ((bool)(resources.GetObject("newLabelControl4.Enabled")));
			this.newLabelControl4.Font = ((System.Drawing.Font)(resources.GetObject("newLabelControl4.Font")));
			this.newLabelControl4.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("newLabelControl4.ImeMode")));
			this.newLabelControl4.Location = ((System.Drawing.Point)(resources.GetObject("newLabelControl4.Location")));
			this.newLabelControl4.Name = "newLabelControl4";
			this.newLabelControl4.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("newLabelControl4.RightToLeft")));
			this.newLabelControl4.Size = ((System.Drawing.Size)(resources.GetObject("newLabelControl4.Size")));
			this.newLabelControl4.TabIndex = ((int)(resources.GetObject("newLabelControl4.TabIndex")));
			this.newLabelControl4.Text1 = "Left Title";
			this.newLabelControl4.Text2 = "label2";
			this.newLabelControl4.Visible = ((bool)(resources.GetObject("newLabelControl4.Visible")));
			// 
			// newLabelControl5
			// 
			this.newLabelControl5.AccessibleDescription = ((string)(resources.GetObject("newLabelControl5.AccessibleDescription")));
			this.newLabelControl5.AccessibleName = ((string)(resources.GetObject("newLabelControl5.AccessibleName")));
			this.newLabelControl5.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("newLabelControl5.Anchor")));
			this.newLabelControl5.AutoScroll = ((bool)(resources.GetObject("newLabelControl5.AutoScroll")));
			this.newLabelControl5.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("newLabelControl5.AutoScrollMargin")));
			this.newLabelControl5.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("newLabelControl5.AutoScrollMinSize")));
			this.newLabelControl5.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("newLabelControl5.BackgroundImage")));
			this.newLabelControl5.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("newLabelControl5.Dock")));
			this.newLabelControl5.Enabled = ((bool)(resources.GetObject("newLabelControl5.Enabled")));
			this.newLabelControl5.Font = ((System.Drawing.Font)(resources.GetObject("newLabelControl5.Font")));
			this.newLabelControl5.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("newLabelControl5.ImeMode")));
			this.newLabelControl5.Location = ((System.Drawing.Point)(resources.GetObject("newLabelControl5.Location")));
			this.newLabelControl5.Name = "newLabelControl5";
			this.newLabelControl5.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("newLabelControl5.RightToLeft")));
			this.newLabelControl5.Size = ((System.Drawing.Size)(resources.GetObject("newLabelControl5.Size")));
			this.newLabelControl5.TabIndex = ((int)(resources.GetObject("newLabelControl5.TabIndex")));
			this.newLabelControl5.Text1 = "Right Title";
			this.newLabelControl5.Text2 = "label2";
			this.newLabelControl5.Visible = ((bool)(resources.GetObject("newLabelControl5.Visible")));
			// 
			// panel25
			// 
			this.panel25.AccessibleDescription = ((string)(resources.GetObject("panel25.AccessibleDescription")));
			this.panel25.AccessibleName = ((string)(resources.GetObject("panel25.AccessibleName")));
			this.panel25.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel25.Anchor")));
			this.panel25.AutoScroll = ((bool)(resources.GetObject("panel25.AutoScroll")));
			this.panel25.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel25.AutoScrollMargin")));
			this.panel25.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel25.AutoScrollMinSize")));
			this.panel25.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel25.BackgroundImage")));
			this.panel25.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel25.Dock")));
			this.panel25.Enabled = ((bool)(resources.GetObject("panel25.Enabled")));
			this.panel25.Font = ((System.Drawing.Font)(resources.GetObject("panel25.Font")));
			this.panel25.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel25.ImeMode")));
			this.panel25.Location = ((System.Drawing.Point)(resources.GetObject("panel25.Location")));
			this.panel25.Name = "panel25";
			this.panel25.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel25.RightToLeft")));
			this.panel25.Size = ((System.Drawing.Size)(resources.GetObject("panel25.Size")));
			this.panel25.TabIndex = ((int)(resources.GetObject("panel25.TabIndex")));
			this.panel25.Text = resources.GetString("panel25.Text");
			this.panel25.Visible = ((bool)(resources.GetObject("panel25.Visible")));
			// 
			// panel26
			// 
			this.panel26.AccessibleDescription = ((string)(resources.GetObject("panel26.AccessibleDescription")));
			this.panel26.AccessibleName = ((string)(resources.GetObject("panel26.AccessibleName")));
			this.panel26.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel26.Anchor")));
			this.panel26.AutoScroll = ((bool)(resources.GetObject("panel26.AutoScroll")));
			this.panel26.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel26.AutoScrollMargin")));
			this.panel26.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel26.AutoScrollMinSize")));
			this.panel26.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel26.BackgroundImage")));
			this.panel26.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel26.Dock")));
			this.panel26.Enabled = ((bool)(resources.GetObject("panel26.Enabled")));
			this.panel26.Font = ((System.Drawing.Font)(resources.GetObject("panel26.Font")));
			this.panel26.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel26.ImeMode")));
			this.panel26.Location = ((System.Drawing.Point)(resources.GetObject("panel26.Location")));
			this.panel26.Name = "panel26";
			this.panel26.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel26.RightToLeft")));
			this.panel26.Size = ((System.Drawing.Size)(resources.GetObject("panel26.Size")));
			this.panel26.TabIndex = ((int)(resources.GetObject("panel26.TabIndex")));
			this.panel26.Text = resources.GetString("panel26.Text");
			this.panel26.Visible = ((bool)(resources.GetObject("panel26.Visible")));
			// 
			// panel27
			// 
			this.panel27.AccessibleDescription = ((string)(resources.GetObject("panel27.AccessibleDescription")));
			this.panel27.AccessibleName = ((string)(resources.GetObject("panel27.AccessibleName")));
			this.panel27.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel27.Anchor")));
			this.panel27.AutoScroll = ((bool)(resources.GetObject("panel27.AutoScroll")));
			this.panel27.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel27.AutoScrollMargin")));
			this.panel27.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel27.AutoScrollMinSize")));
			this.panel27.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel27.BackgroundImage")));
			this.panel27.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel27.Dock")));
			this.panel27.Enabled = ((bool)(resources.GetObject("panel27.Enabled")));
			this.panel27.Font = ((System.Drawing.Font)(resources.GetObject("panel27.Font")));
			this.panel27.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel27.ImeMode")));
			this.panel27.Location = ((System.Drawing.Point)(resources.GetObject("panel27.Location")));
			this.panel27.Name = "panel27";
			this.panel27.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel27.RightToLeft")));
			this.panel27.Size = ((System.Drawing.Size)(resources.GetObject("panel27.Size")));
			this.panel27.TabIndex = ((int)(resources.GetObject("panel27.TabIndex")));
			this.panel27.Text = resources.GetString("panel27.Text");
			this.panel27.Visible = ((bool)(resources.GetObject("panel27.Visible")));
			// 
			// panel28
			// 
			this.panel28.AccessibleDescription = ((string)(resources.GetObject("panel28.AccessibleDescription")));
			this.panel28.AccessibleName = ((string)(resources.GetObject("panel28.AccessibleName")));
			this.panel28.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel28.Anchor")));
			this.panel28.AutoScroll = ((bool)(resources.GetObject("panel28.AutoScroll")));
			this.panel28.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel28.AutoScrollMargin")));
			this.panel28.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel28.AutoScrollMinSize")));
			this.panel28.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel28.BackgroundImage")));
			this.panel28.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel28.Dock")));
			this.panel28.Enabled = ((bool)(resources.GetObject("panel28.Enabled")));
			this.panel28.Font = ((System.Drawing.Font)(resources.GetObject("panel28.Font")));
			this.panel28.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel28.ImeMode")));
			this.panel28.Location = ((System.Drawing.Point)(resources.GetObject("panel28.Location")));
			this.panel28.Name = "panel28";
			this.panel28.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel28.RightToLeft")));
			this.panel28.Size = ((System.Drawing.Size)(resources.GetObject("panel28.Size")));
			this.panel28.TabIndex = ((int)(resources.GetObject("panel28.TabIndex")));
			this.panel28.Text = resources.GetString("panel28.Text");
			this.panel28.Visible = ((bool)(resources.GetObject("panel28.Visible")));
			// 
			// chartdata
			// 
			this.chartdata.AccessibleDescription = ((string)(resources.GetObject("chartdata.AccessibleDescription")));
			this.chartdata.AccessibleName = ((string)(resources.GetObject("chartdata.AccessibleName")));
			this.chartdata.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("chartdata.Anchor")));
			this.chartdata.AutoScroll = ((bool)(resources.GetObject("chartdata.AutoScroll")));
			this.chartdata.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("chartdata.AutoScrollMargin")));
			this.chartdata.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("chartdata.AutoScrollMinSize")));
			this.chartdata.BackColor = System.Drawing.SystemColors.Window;
			this.chartdata.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("chartdata.BackgroundImage")));
			this.chartdata.Controls.AddRange(new System.Windows.Forms.Control[] {
																					this.panel15,
																					this.splitter2,
																					this.panel14,
																					this.panel11,
																					this.panel12,
																					this.panel13});
			this.chartdata.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("chartdata.Dock")));
			this.chartdata.Enabled = ((bool)(resources.GetObject("chartdata.Enabled")));
			this.chartdata.Font = ((System.Drawing.Font)(resources.GetObject("chartdata.Font")));
			this.chartdata.ImageIndex = ((int)(resources.GetObject("chartdata.ImageIndex")));
			this.chartdata.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("chartdata.ImeMode")));
			this.chartdata.Location = ((System.Drawing.Point)(resources.GetObject("chartdata.Location")));
			this.chartdata.Name = "chartdata";
			this.chartdata.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("chartdata.RightToLeft")));
			this.chartdata.Size = ((System.Drawing.Size)(resources.GetObject("chartdata.Size")));
			this.chartdata.TabIndex = ((int)(resources.GetObject("chartdata.TabIndex")));
			this.chartdata.Text = resources.GetString("chartdata.Text");
			this.chartdata.ToolTipText = resources.GetString("chartdata.ToolTipText");
			this.chartdata.Visible = ((bool)(resources.GetObject("chartdata.Visible")));
			// 
			// panel15
			// 
			this.panel15.AccessibleDescription = ((string)(resources.GetObject("panel15.AccessibleDescription")));
			this.panel15.AccessibleName = ((string)(resources.GetObject("panel15.AccessibleName")));
			this.panel15.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel15.Anchor")));
			this.panel15.AutoScroll = ((bool)(resources.GetObject("panel15.AutoScroll")));
			this.panel15.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel15.AutoScrollMargin")));
			this.panel15.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel15.AutoScrollMinSize")));
			this.panel15.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel15.BackgroundImage")));
			this.panel15.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel15.Dock")));
			this.panel15.Enabled = ((bool)(resources.GetObject("panel15.Enabled")));
			this.panel15.Font = ((System.Drawing.Font)(resources.GetObject("panel15.Font")));
			this.panel15.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel15.ImeMode")));
			this.panel15.Location = ((System.Drawing.Point)(resources.GetObject("panel15.Location")));
			this.panel15.Name = "panel15";
			this.panel15.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel15.RightToLeft")));
			this.panel15.Size = ((System.Drawing.Size)(resources.GetObject("panel15.Size")));
			this.panel15.TabIndex = ((int)(resources.GetObject("panel15.TabIndex")));
			this.panel15.Text = resources.GetString("panel15.Text");
			this.panel15.Visible = ((bool)(resources.GetObject("panel15.Visible")));
			// 
			// splitter2
			// 
			this.splitter2.AccessibleDescription = ((string)(resources.GetObject("splitter2.AccessibleDescription")));
			this.splitter2.AccessibleName = ((string)(resources.GetObject("splitter2.AccessibleName")));
			this.splitter2.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("splitter2.Anchor")));
			this.splitter2.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("splitter2.BackgroundImage")));
			this.splitter2.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("splitter2.Dock")));
			this.splitter2.Enabled = ((bool)(resources.GetObject("splitter2.Enabled")));
			this.splitter2.Font = ((System.Drawing.Font)(resources.GetObject("splitter2.Font")));
			this.splitter2.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("splitter2.ImeMode")));
			this.splitter2.Location = ((System.Drawing.Point)(resources.GetObject("splitter2.Location")));
			this.splitter2.MinExtra = ((int)(resources.GetObject("splitter2.MinExtra")));
			this.splitter2.MinSize = ((int)(resources.GetObject("splitter2.MinSize")));
			this.splitter2.Name = "splitter2";
			this.splitter2.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("splitter2.RightToLeft")));
			this.splitter2.Size = ((System.Drawing.Size)(resources.GetObject("splitter2.Size")));
			this.splitter2.TabIndex = ((int)(resources.GetObject("splitter2.TabIndex")));
			this.splitter2.TabStop = false;
			this.splitter2.Visible = ((bool)(resources.GetObject("splitter2.Visible")));
			// 
			// panel14
			// 
			this.panel14.AccessibleDescription = ((string)(resources.GetObject("panel14.AccessibleDescription")));
			this.panel14.AccessibleName = ((string)(resources.GetObject("panel14.AccessibleName")));
			this.panel14.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel14.Anchor")));
			this.panel14.AutoScroll = ((bool)(resources.GetObject("panel14.AutoScroll")));
			this.panel14.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel14.AutoScrollMargin")));
			this.panel14.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel14.AutoScrollMinSize")));
			this.panel14.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel14.BackgroundImage")));
			this.panel14.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.panel19,
																				  this.panel16});
			this.panel14.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel14.Dock")));
			this.panel14.Enabled = ((bool)(resources.GetObject("panel14.Enabled")));
			this.panel14.Font = ((System.Drawing.Font)(resources.GetObject("panel14.Font")));
			this.panel14.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel14.ImeMode")));
			this.panel14.Location = ((System.Drawing.Point)(resources.GetObject("panel14.Location")));
			this.panel14.Name = "panel14";
			this.panel14.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel14.RightToLeft")));
			this.panel14.Size = ((System.Drawing.Size)(resources.GetObject("panel14.Size")));
			this.panel14.TabIndex = ((int)(resources.GetObject("panel14.TabIndex")));
			this.panel14.Text = resources.GetString("panel14.Text");
			this.panel14.Visible = ((bool)(resources.GetObject("panel14.Visible")));
			// 
			// panel19
			// 
			this.panel19.AccessibleDescription = ((string)(resources.GetObject("panel19.AccessibleDescription")));
			this.panel19.AccessibleName = ((string)(resources.GetObject("panel19.AccessibleName")));
			this.panel19.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel19.Anchor")));
			this.panel19.AutoScroll = ((bool)(resources.GetObject("panel19.AutoScroll")));
			this.panel19.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel19.AutoScrollMargin")));
			this.panel19.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel19.AutoScrollMinSize")));
			this.panel19.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel19.BackgroundImage")));
			this.panel19.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.panel38,
																				  this.panel37});
			this.panel19.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel19.Dock")));
			this.panel19.Enabled = ((bool)(resources.GetObject("panel19.Enabled")));
			this.panel19.Font = ((System.Drawing.Font)(resources.GetObject("panel19.Font")));
			this.panel19.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel19.ImeMode")));
			this.panel19.Location = ((System.Drawing.Point)(resources.GetObject("panel19.Location")));
			this.panel19.Name = "panel19";
			this.panel19.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel19.RightToLeft")));
			this.panel19.Size = ((System.Drawing.Size)(resources.GetObject("panel19.Size")));
			this.panel19.TabIndex = ((int)(resources.GetObject("panel19.TabIndex")));
			this.panel19.Text = resources.GetString("panel19.Text");
			this.panel19.Visible = ((bool)(resources.GetObject("panel19.Visible")));
			// 
			// panel38
			// 
			this.panel38.AccessibleDescription = ((string)(resources.GetObject("panel38.AccessibleDescription")));
			this.panel38.AccessibleName = ((string)(resources.GetObject("panel38.AccessibleName")));
			this.panel38.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel38.Anchor")));
			this.panel38.AutoScroll = ((bool)(resources.GetObject("panel38.AutoScroll")));
			this.panel38.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel38.AutoScrollMargin")));
			this.panel38.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel38.AutoScrollMinSize")));
			this.panel38.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel38.BackgroundImage")));
			this.panel38.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.checkBox4,
																				  this.checkBox2,
																				  this.checkBox1,
																				  this.label2,
																				  this.numericUpDown1});
			this.panel38.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel38.Dock")));
			this.panel38.Enabled = ((bool)(resources.GetObject("panel38.Enabled")));
			this.panel38.Font = ((System.Drawing.Font)(resources.GetObject("panel38.Font")));
			this.panel38.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel38.ImeMode")));
			this.panel38.Location = ((System.Drawing.Point)(resources.GetObject("panel38.Location")));
			this.panel38.Name = "panel38";
		}
		#endregion
	}
}
