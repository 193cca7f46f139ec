/*
 * Builds the wizard's designer layout: a tab control with seven pages, each holding nested docked
 * panels, splitters, lists, check boxes and a preview chart. Most placement, docking and text
 * values come from the class's resource manager, and tab drawing and page changes are handled by
 * event handlers.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using System.Text;
using System.Web.UI;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Shared.Properties;
using Infragistics.UltraChart.Core;
using Infragistics.UltraChart.Core.Layout;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Render;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Data.Series;
using Infragistics.UltraChart.Shared.Events;
using Infragistics.UltraChart.Resources;
using Infragistics.WebUI.Shared;
using System.Windows.Forms.Design;
using System.ComponentModel.Design;
using System.ComponentModel.Design.Serialization;
using Infragistics.WebUI.Design;
using System.Drawing.Design;
using System.Resources;

namespace Infragistics.UltraChart.Design
{
	public partial class ChartWizardPane : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Layout is suspended and BeginInit opened on the containers and initializable controls
		/// before any property is set, so the many assignments don't trigger repeated relayout.
		/// Setup stops partway through panel64 and continues in the five part methods called at the
		/// end.
		/// </summary>
		private void InitializeComponent()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(ChartWizardPane));
			this.tabControl1 = new System.Windows.Forms.TabControl();
			this.charttype = new System.Windows.Forms.TabPage();
			this.panel5 = new System.Windows.Forms.Panel();
			this.panel20 = new System.Windows.Forms.Panel();
			this.panel6 = new System.Windows.Forms.Panel();
			this.panel8 = new System.Windows.Forms.Panel();
			this.panel10 = new System.Windows.Forms.Panel();
			this.panel7 = new System.Windows.Forms.Panel();
			this.ultraChart1 = new Infragistics.Win.UltraWinChart.UltraChart();
			this.newLabelControl1 = new NewLabelControl();
			this.splitter1 = new System.Windows.Forms.Splitter();
			this.listBox1 = new RoundBorderListBox();
			this.panel4 = new System.Windows.Forms.Panel();
			this.panel3 = new System.Windows.Forms.Panel();
			this.panel2 = new System.Windows.Forms.Panel();
			this.panel1 = new System.Windows.Forms.Panel();
			this.datalabels = new System.Windows.Forms.TabPage();
			this.panel65 = new System.Windows.Forms.Panel();
			this.splitter12 = new System.Windows.Forms.Splitter();
			this.panel64 = new System.Windows.Forms.Panel();
			this.pictureBox7 = new System.Windows.Forms.PictureBox();
			this.pictureBox6 = new System.Windows.Forms.PictureBox();
			this.label4 = new System.Windows.Forms.Label();
			this.pictureBox2 = new System.Windows.Forms.PictureBox();
			this.checkBox12 = new System.Windows.Forms.CheckBox();
			this.checkBox11 = new System.Windows.Forms.CheckBox();
			this.checkBox10 = new System.Windows.Forms.CheckBox();
			this.checkBox9 = new System.Windows.Forms.CheckBox();
			this.panel63 = new System.Windows.Forms.Panel();
			this.panel62 = new System.Windows.Forms.Panel();
			this.panel61 = new System.Windows.Forms.Panel();
			this.panel60 = new System.Windows.Forms.Panel();
			this.axes = new System.Windows.Forms.TabPage();
			this.panel44 = new System.Windows.Forms.Panel();
			this.splitter8 = new System.Windows.Forms.Splitter();
			this.panel43 = new System.Windows.Forms.Panel();
			this.panel46 = new System.Windows.Forms.Panel();
			this.ultraButton1 = new Infragistics.Win.Misc.UltraButton();
			this.roundRectGroupBox3 = new RoundRectGroupBox();
			this.checkBox7 = new System.Windows.Forms.CheckBox();
			this.checkBox8 = new System.Windows.Forms.CheckBox();
			this.newLabelControl13 = new NewLabelControl();
			this.pictureBox13 = new System.Windows.Forms.PictureBox();
			this.checkBox6 = new System.Windows.Forms.CheckBox();
			this.checkBox5 = new System.Windows.Forms.CheckBox();
			this.newLabelControl12 = new NewLabelControl();
			this.pictureBox12 = new System.Windows.Forms.PictureBox();
			this.label5 = new System.Windows.Forms.Label();
			this.pictureBox4 = new System.Windows.Forms.PictureBox();
			this.roundRectTextBox1 = new RoundRectTextBox();
			this.panel48 = new System.Windows.Forms.Panel();
			this.listBox4 = new RoundBorderListBox();
			this.panel47 = new System.Windows.Forms.Panel();
			this.panel45 = new System.Windows.Forms.Panel();
			this.newLabelControl11 = new NewLabelControl();
			this.panel41 = new System.Windows.Forms.Panel();
			this.splitter7 = new System.Windows.Forms.Splitter();
			this.splitter6 = new System.Windows.Forms.Splitter();
			this.panel42 = new System.Windows.Forms.Panel();
			this.colormodel = new System.Windows.Forms.TabPage();
			this.panel29 = new System.Windows.Forms.Panel();
			this.panel34 = new System.Windows.Forms.Panel();
			this.panel36 = new System.Windows.Forms.Panel();
			this.splitter4 = new System.Windows.Forms.Splitter();
			this.panel35 = new System.Windows.Forms.Panel();
			this.roundRectGroupBox4 = new RoundRectGroupBox();
			this.ultraColorPicker2 = new Infragistics.Win.UltraWinEditors.UltraColorPicker();
			this.newLabelControl9 = new NewLabelControl();
			this.ultraColorPicker1 = new Infragistics.Win.UltraWinEditors.UltraColorPicker();
			this.newLabelControl8 = new NewLabelControl();
			this.panel9 = new System.Windows.Forms.Panel();
			this.listBox3 = new RoundBorderListBox();
			this.splitter5 = new System.Windows.Forms.Splitter();
			this.listBox2 = new RoundBorderListBox();
			this.newLabelControl6 = new NewLabelControl();
			this.newLabelControl7 = new NewLabelControl();
			this.pictureBox5 = new System.Windows.Forms.PictureBox();
			this.panel33 = new System.Windows.Forms.Panel();
			this.panel32 = new System.Windows.Forms.Panel();
			this.panel31 = new System.Windows.Forms.Panel();
			this.panel30 = new System.Windows.Forms.Panel();
			this.legend = new System.Windows.Forms.TabPage();
			this.panel59 = new System.Windows.Forms.Panel();
			this.splitter9 = new System.Windows.Forms.Splitter();
			this.panel58 = new System.Windows.Forms.Panel();
			this.roundRectGroupBox2 = new RoundRectGroupBox();
			this.radioButton2 = new System.Windows.Forms.RadioButton();
			this.radioButton4 = new System.Windows.Forms.RadioButton();
			this.radioButton1 = new System.Windows.Forms.RadioButton();
			this.radioButton3 = new System.Windows.Forms.RadioButton();
			this.pictureBox10 = new System.Windows.Forms.PictureBox();
			this.label3 = new System.Windows.Forms.Label();
			this.pictureBox1 = new System.Windows.Forms.PictureBox();
			this.newLabelControl14 = new NewLabelControl();
			this.showLegend = new System.Windows.Forms.CheckBox();
			this.pictureBox3 = new System.Windows.Forms.PictureBox();
			this.panel57 = new System.Windows.Forms.Panel();
			this.panel56 = new System.Windows.Forms.Panel();
			this.panel55 = new System.Windows.Forms.Panel();
			this.panel54 = new System.Windows.Forms.Panel();
			this.charttitle = new System.Windows.Forms.TabPage();
			this.panel21 = new System.Windows.Forms.Panel();
			this.panel22 = new System.Windows.Forms.Panel();
			this.panel23 = new System.Windows.Forms.Panel();
			this.splitter3 = new System.Windows.Forms.Splitter();
			this.panel24 = new System.Windows.Forms.Panel();
			this.pictureBox16 = new System.Windows.Forms.PictureBox();
			this.label6 = new System.Windows.Forms.Label();
			this.pictureBox15 = new System.Windows.Forms.PictureBox();
			this.newLabelControl2 = new NewLabelControl();
			this.titleWithFont1 = new TitleWithFont();
			this.titleWithFont2 = new TitleWithFont();
			this.titleWithFont3 = new TitleWithFont();
			this.titleWithFont4 = new TitleWithFont();
			this.newLabelControl3 = new NewLabelControl();
			this.newLabelControl4 = new NewLabelControl();
			this.newLabelControl5 = new NewLabelControl();
			this.panel25 = new System.Windows.Forms.Panel();
			this.panel26 = new System.Windows.Forms.Panel();
			this.panel27 = new System.Windows.Forms.Panel();
			this.panel28 = new System.Windows.Forms.Panel();
			this.chartdata = new System.Windows.Forms.TabPage();
			this.panel15 = new System.Windows.Forms.Panel();
			this.splitter2 = new System.Windows.Forms.Splitter();
			this.panel14 = new System.Windows.Forms.Panel();
			this.panel19 = new System.Windows.Forms.Panel();
			this.panel38 = new System.Windows.Forms.Panel();
			this.checkBox4 = new System.Windows.Forms.CheckBox();
			this.checkBox2 = new System.Windows.Forms.CheckBox();
			this.checkBox1 = new System.Windows.Forms.CheckBox();
			this.label2 = new System.Windows.Forms.Label();
			this.numericUpDown1 = new System.Windows.Forms.NumericUpDown();
			this.panel37 = new System.Windows.Forms.Panel();
			this.propertyGrid1 = new System.Windows.Forms.PropertyGrid();
			this.pictureBox9 = new System.Windows.Forms.PictureBox();
			this.pictureBox8 = new System.Windows.Forms.PictureBox();
			this.cmdUnbindFromDataSource2 = new Infragistics.Win.Misc.UltraButton();
			this.panel16 = new System.Windows.Forms.Panel();
			this.panel18 = new System.Windows.Forms.Panel();
			this.label1 = new System.Windows.Forms.Label();
			this.panel17 = new System.Windows.Forms.Panel();
			this.pictureBox11 = new System.Windows.Forms.PictureBox();
			this.panel11 = new System.Windows.Forms.Panel();
			this.panel12 = new System.Windows.Forms.Panel();
			this.panel13 = new System.Windows.Forms.Panel();
			this.pictureBox14 = new System.Windows.Forms.PictureBox();
			this.tabControl1.SuspendLayout();
			this.charttype.SuspendLayout();
			this.panel5.SuspendLayout();
			this.panel20.SuspendLayout();
			this.panel6.SuspendLayout();
			this.panel8.SuspendLayout();
			this.panel10.SuspendLayout();
			this.panel7.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.ultraChart1)).BeginInit();
			this.datalabels.SuspendLayout();
			this.panel64.SuspendLayout();
			this.axes.SuspendLayout();
			this.panel43.SuspendLayout();
			this.panel46.SuspendLayout();
			this.roundRectGroupBox3.SuspendLayout();
			this.colormodel.SuspendLayout();
			this.panel29.SuspendLayout();
			this.panel34.SuspendLayout();
			this.panel35.SuspendLayout();
			this.roundRectGroupBox4.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.ultraColorPicker2)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.ultraColorPicker1)).BeginInit();
			this.panel9.SuspendLayout();
			this.legend.SuspendLayout();
			this.panel58.SuspendLayout();
			this.roundRectGroupBox2.SuspendLayout();
			this.charttitle.SuspendLayout();
			this.panel21.SuspendLayout();
			this.panel22.SuspendLayout();
			this.panel24.SuspendLayout();
			this.chartdata.SuspendLayout();
			this.panel14.SuspendLayout();
			this.panel19.SuspendLayout();
			this.panel38.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.numericUpDown1)).BeginInit();
			this.panel37.SuspendLayout();
			this.panel16.SuspendLayout();
			this.panel18.SuspendLayout();
			this.panel17.SuspendLayout();
			this.SuspendLayout();
			// 
			// tabControl1
			// 
			this.tabControl1.AccessibleDescription = resources.GetString ("tabControl1.AccessibleDescription");
			this.tabControl1.AccessibleName = resources.GetString ("tabControl1.AccessibleName");
			this.tabControl1.Alignment = ((System.Windows.Forms.TabAlignment)(resources.GetObject ("tabControl1.Alignment")));
			this.tabControl1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("tabControl1.Anchor")));
			this.tabControl1.Appearance = ((System.Windows.Forms.TabAppearance)(resources.GetObject ("tabControl1.Appearance")));
			this.tabControl1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("tabControl1.BackgroundImage")));
			this.tabControl1.Controls.AddRange (new System.Windows.Forms.Control[] {
																					   this.charttype,
																					   this.datalabels,
																					   this.axes,
																					   this.colormodel,
																					   this.legend,
																					   this.charttitle,
																					   this.chartdata});
			this.tabControl1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("tabControl1.Dock")));
			this.tabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed;
			this.tabControl1.Enabled = ((bool)(resources.GetObject ("tabControl1.Enabled")));
			this.tabControl1.Font = ((System.Drawing.Font)(resources.GetObject ("tabControl1.Font")));
			this.tabControl1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("tabControl1.ImeMode")));
			this.tabControl1.ItemSize = ((System.Drawing.Size)(resources.GetObject ("tabControl1.ItemSize")));
			this.tabControl1.Location = ((System.Drawing.Point)(resources.GetObject ("tabControl1.Location")));
			this.tabControl1.Name = "tabControl1";
			this.tabControl1.Padding = ((System.Drawing.Point)(resources.GetObject ("tabControl1.Padding")));
			this.tabControl1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("tabControl1.RightToLeft")));
			this.tabControl1.SelectedIndex = 0;
			this.tabControl1.ShowToolTips = ((bool)(resources.GetObject ("tabControl1.ShowToolTips")));
			this.tabControl1.Size = ((System.Drawing.Size)(resources.GetObject ("tabControl1.Size")));
			this.tabControl1.TabIndex = ((int)(resources.GetObject ("tabControl1.TabIndex")));
			this.tabControl1.Text = resources.GetString ("tabControl1.Text");
			this.tabControl1.Visible = ((bool)(resources.GetObject ("tabControl1.Visible")));
			this.tabControl1.DrawItem += new System.Windows.Forms.DrawItemEventHandler(this.Gradient_DrawItem1);
			this.tabControl1.SelectedIndexChanged += new System.EventHandler(this.tabControl1_SelectedIndexChanged);
			// 
			// charttype
			// 
			this.charttype.AccessibleDescription = resources.GetString ("charttype.AccessibleDescription");
			this.charttype.AccessibleName = resources.GetString ("charttype.AccessibleName");
			this.charttype.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("charttype.Anchor")));
			this.charttype.AutoScroll = ((bool)(resources.GetObject ("charttype.AutoScroll")));
			this.charttype.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("charttype.AutoScrollMargin")));
			this.charttype.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("charttype.AutoScrollMinSize")));
			this.charttype.BackColor = System.Drawing.SystemColors.Window;
			this.charttype.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("charttype.BackgroundImage")));
			this.charttype.Controls.AddRange (new System.Windows.Forms.Control[] {
																					 this.panel5,
																					 this.panel4,
																					 this.panel3,
																					 this.panel2,
																					 this.panel1});
			this.charttype.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("charttype.Dock")));
			this.charttype.Enabled = ((bool)(resources.GetObject ("charttype.Enabled")));
			this.charttype.Font = ((System.Drawing.Font)(resources.GetObject ("charttype.Font")));
			this.charttype.ImageIndex = ((int)(resources.GetObject ("charttype.ImageIndex")));
			this.charttype.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("charttype.ImeMode")));
			this.charttype.Location = ((System.Drawing.Point)(resources.GetObject ("charttype.Location")));
			this.charttype.Name = "charttype";
			this.charttype.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("charttype.RightToLeft")));
			this.charttype.Size = ((System.Drawing.Size)(resources.GetObject ("charttype.Size")));
			this.charttype.TabIndex = ((int)(resources.GetObject ("charttype.TabIndex")));
			this.charttype.Text = resources.GetString ("charttype.Text");
			this.charttype.ToolTipText = resources.GetString ("charttype.ToolTipText");
			this.charttype.Visible = ((bool)(resources.GetObject ("charttype.Visible")));
			// 
			// panel5
			// 
			this.panel5.AccessibleDescription = resources.GetString ("panel5.AccessibleDescription");
			this.panel5.AccessibleName = resources.GetString ("panel5.AccessibleName");
			this.panel5.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel5.Anchor")));
			this.panel5.AutoScroll = ((bool)(resources.GetObject ("panel5.AutoScroll")));
			this.panel5.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel5.AutoScrollMargin")));
			this.panel5.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel5.AutoScrollMinSize")));
			this.panel5.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel5.BackgroundImage")));
			this.panel5.Controls.AddRange (new System.Windows.Forms.Control[] {
																				  this.panel20,
																				  this.splitter1,
																				  this.listBox1});
			this.panel5.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel5.Dock")));
			this.panel5.Enabled = ((bool)(resources.GetObject ("panel5.Enabled")));
			this.panel5.Font = ((System.Drawing.Font)(resources.GetObject ("panel5.Font")));
			this.panel5.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel5.ImeMode")));
			this.panel5.Location = ((System.Drawing.Point)(resources.GetObject ("panel5.Location")));
			this.panel5.Name = "panel5";
			this.panel5.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel5.RightToLeft")));
			this.panel5.Size = ((System.Drawing.Size)(resources.GetObject ("panel5.Size")));
			this.panel5.TabIndex = ((int)(resources.GetObject ("panel5.TabIndex")));
			this.panel5.Text = resources.GetString ("panel5.Text");
			this.panel5.Visible = ((bool)(resources.GetObject ("panel5.Visible")));
			// 
			// panel20
			// 
			this.panel20.AccessibleDescription = resources.GetString ("panel20.AccessibleDescription");
			this.panel20.AccessibleName = resources.GetString ("panel20.AccessibleName");
			this.panel20.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel20.Anchor")));
			this.panel20.AutoScroll = ((bool)(resources.GetObject ("panel20.AutoScroll")));
			this.panel20.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel20.AutoScrollMargin")));
			this.panel20.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel20.AutoScrollMinSize")));
			this.panel20.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel20.BackgroundImage")));
			this.panel20.Controls.AddRange (new System.Windows.Forms.Control[] {
																				   this.panel6});
			this.panel20.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel20.Dock")));
			this.panel20.Enabled = ((bool)(resources.GetObject ("panel20.Enabled")));
			this.panel20.Font = ((System.Drawing.Font)(resources.GetObject ("panel20.Font")));
			this.panel20.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel20.ImeMode")));
			this.panel20.Location = ((System.Drawing.Point)(resources.GetObject ("panel20.Location")));
			this.panel20.Name = "panel20";
			this.panel20.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel20.RightToLeft")));
			this.panel20.Size = ((System.Drawing.Size)(resources.GetObject ("panel20.Size")));
			this.panel20.TabIndex = ((int)(resources.GetObject ("panel20.TabIndex")));
			this.panel20.Text = resources.GetString ("panel20.Text");
			this.panel20.Visible = ((bool)(resources.GetObject ("panel20.Visible")));
			// 
			// panel6
			// 
			this.panel6.AccessibleDescription = resources.GetString ("panel6.AccessibleDescription");
			this.panel6.AccessibleName = resources.GetString ("panel6.AccessibleName");
			this.panel6.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel6.Anchor")));
			this.panel6.AutoScroll = ((bool)(resources.GetObject ("panel6.AutoScroll")));
			this.panel6.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel6.AutoScrollMargin")));
			this.panel6.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel6.AutoScrollMinSize")));
			this.panel6.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel6.BackgroundImage")));
			this.panel6.Controls.AddRange (new System.Windows.Forms.Control[] {
																				  this.panel8});
			this.panel6.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel6.Dock")));
			this.panel6.Enabled = ((bool)(resources.GetObject ("panel6.Enabled")));
			this.panel6.Font = ((System.Drawing.Font)(resources.GetObject ("panel6.Font")));
			this.panel6.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel6.ImeMode")));
			this.panel6.Location = ((System.Drawing.Point)(resources.GetObject ("panel6.Location")));
			this.panel6.Name = "panel6";
			this.panel6.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel6.RightToLeft")));
			this.panel6.Size = ((System.Drawing.Size)(resources.GetObject ("panel6.Size")));
			this.panel6.TabIndex = ((int)(resources.GetObject ("panel6.TabIndex")));
			this.panel6.Text = resources.GetString ("panel6.Text");
			this.panel6.Visible = ((bool)(resources.GetObject ("panel6.Visible")));
			// 
			// panel8
			// 
			this.panel8.AccessibleDescription = resources.GetString ("panel8.AccessibleDescription");
			this.panel8.AccessibleName = resources.GetString ("panel8.AccessibleName");
			this.panel8.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel8.Anchor")));
			this.panel8.AutoScroll = ((bool)(resources.GetObject ("panel8.AutoScroll")));
			this.panel8.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel8.AutoScrollMargin")));
			this.panel8.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel8.AutoScrollMinSize")));
			this.panel8.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel8.BackgroundImage")));
			this.panel8.Controls.AddRange (new System.Windows.Forms.Control[] {
																				  this.panel10});
			this.panel8.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel8.Dock")));
			this.panel8.Enabled = ((bool)(resources.GetObject ("panel8.Enabled")));
			this.panel8.Font = ((System.Drawing.Font)(resources.GetObject ("panel8.Font")));
			this.panel8.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel8.ImeMode")));
			this.panel8.Location = ((System.Drawing.Point)(resources.GetObject ("panel8.Location")));
			this.panel8.Name = "panel8";
			this.panel8.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel8.RightToLeft")));
			this.panel8.Size = ((System.Drawing.Size)(resources.GetObject ("panel8.Size")));
			this.panel8.TabIndex = ((int)(resources.GetObject ("panel8.TabIndex")));
			this.panel8.Text = resources.GetString ("panel8.Text");
			this.panel8.Visible = ((bool)(resources.GetObject ("panel8.Visible")));
			// 
			// panel10
			// 
			this.panel10.AccessibleDescription = resources.GetString ("panel10.AccessibleDescription");
			this.panel10.AccessibleName = resources.GetString ("panel10.AccessibleName");
			this.panel10.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel10.Anchor")));
			this.panel10.AutoScroll = ((bool)(resources.GetObject ("panel10.AutoScroll")));
			this.panel10.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel10.AutoScrollMargin")));
			this.panel10.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel10.AutoScrollMinSize")));
			this.panel10.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel10.BackgroundImage")));
			this.panel10.Controls.AddRange (new System.Windows.Forms.Control[] {
																				   this.panel7,
																				   this.newLabelControl1});
			this.panel10.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel10.Dock")));
			this.panel10.Enabled = ((bool)(resources.GetObject ("panel10.Enabled")));
			this.panel10.Font = ((System.Drawing.Font)(resources.GetObject ("panel10.Font")));
			this.panel10.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel10.ImeMode")));
			this.panel10.Location = ((System.Drawing.Point)(resources.GetObject ("panel10.Location")));
			this.panel10.Name = "panel10";
			this.panel10.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel10.RightToLeft")));
			this.panel10.Size = ((System.Drawing.Size)(resources.GetObject ("panel10.Size")));
			this.panel10.TabIndex = ((int)(resources.GetObject ("panel10.TabIndex")));
			this.panel10.Text = resources.GetString ("panel10.Text");
			this.panel10.Visible = ((bool)(resources.GetObject ("panel10.Visible")));
			// 
			// panel7
			// 
			this.panel7.AccessibleDescription = resources.GetString ("panel7.AccessibleDescription");
			this.panel7.AccessibleName = resources.GetString ("panel7.AccessibleName");
			this.panel7.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel7.Anchor")));
			this.panel7.AutoScroll = ((bool)(resources.GetObject ("panel7.AutoScroll")));
			this.panel7.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel7.AutoScrollMargin")));
			this.panel7.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel7.AutoScrollMinSize")));
			this.panel7.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel7.BackgroundImage")));
			this.panel7.Controls.AddRange (new System.Windows.Forms.Control[] {
																				  this.ultraChart1});
			this.panel7.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel7.Dock")));
			this.panel7.Enabled = ((bool)(resources.GetObject ("panel7.Enabled")));
			this.panel7.Font = ((System.Drawing.Font)(resources.GetObject ("panel7.Font")));
			this.panel7.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel7.ImeMode")));
			this.panel7.Location = ((System.Drawing.Point)(resources.GetObject ("panel7.Location")));
			this.panel7.Name = "panel7";
			this.panel7.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel7.RightToLeft")));
			this.panel7.Size = ((System.Drawing.Size)(resources.GetObject ("panel7.Size")));
			this.panel7.TabIndex = ((int)(resources.GetObject ("panel7.TabIndex")));
			this.panel7.Text = resources.GetString ("panel7.Text");
			this.panel7.Visible = ((bool)(resources.GetObject ("panel7.Visible")));
			// 
			// ultraChart1
			// 
			this.ultraChart1.AccessibleDescription = resources.GetString ("ultraChart1.AccessibleDescription");
			this.ultraChart1.AccessibleName = resources.GetString ("ultraChart1.AccessibleName");
			this.ultraChart1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("ultraChart1.Anchor")));
			this.ultraChart1.AutoScroll = ((bool)(resources.GetObject ("ultraChart1.AutoScroll")));
			this.ultraChart1.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("ultraChart1.AutoScrollMargin")));
			this.ultraChart1.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("ultraChart1.AutoScrollMinSize")));
			this.ultraChart1.Axis.X.Labels.Flip = false;
			this.ultraChart1.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near;
			this.ultraChart1.Axis.X.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.ChartText;
			this.ultraChart1.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>";
			this.ultraChart1.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal;
			this.ultraChart1.Axis.X.Labels.OrientationAngle = 0;
			this.ultraChart1.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center;
			this.ultraChart1.Axis.X.ScrollScale.Height = 10;
			this.ultraChart1.Axis.X.ScrollScale.Visible = false;
			this.ultraChart1.Axis.X.ScrollScale.Width = 15;
			this.ultraChart1.Axis.X.TickmarkInterval = 0;
			this.ultraChart1.Axis.X2.Labels.Flip = false;
			this.ultraChart1.Axis.X2.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.ChartText;
			this.ultraChart1.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>";
			this.ultraChart1.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal;
			this.ultraChart1.Axis.X2.Labels.OrientationAngle = 0;
			this.ultraChart1.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center;
			this.ultraChart1.Axis.X2.ScrollScale.Height = 10;
			this.ultraChart1.Axis.X2.ScrollScale.Visible = false;
			this.ultraChart1.Axis.X2.ScrollScale.Width = 15;
			this.ultraChart1.Axis.X2.TickmarkInterval = 0;
			this.ultraChart1.Axis.Y.Labels.Flip = false;
			this.ultraChart1.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far;
			this.ultraChart1.Axis.Y.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.DataValue;
			this.ultraChart1.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.00>";
			this.ultraChart1.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing;
			this.ultraChart1.Axis.Y.Labels.OrientationAngle = 0;
			this.ultraChart1.Axis.Y.Labels.SeriesFormatString = "";
			this.ultraChart1.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center;
			this.ultraChart1.Axis.Y.ScrollScale.Height = 10;
			this.ultraChart1.Axis.Y.ScrollScale.Visible = false;
			this.ultraChart1.Axis.Y.ScrollScale.Width = 15;
			this.ultraChart1.Axis.Y.TickmarkInterval = 0;
			this.ultraChart1.Axis.Y2.Labels.Flip = false;
			this.ultraChart1.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near;
			this.ultraChart1.Axis.Y2.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.DataValue;
			this.ultraChart1.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.00>";
			this.ultraChart1.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing;
			this.ultraChart1.Axis.Y2.Labels.OrientationAngle = 0;
			this.ultraChart1.Axis.Y2.Labels.SeriesFormatString = "";
			this.ultraChart1.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center;
			this.ultraChart1.Axis.Y2.ScrollScale.Height = 10;
			this.ultraChart1.Axis.Y2.ScrollScale.Visible = false;
			this.ultraChart1.Axis.Y2.ScrollScale.Width = 15;
			this.ultraChart1.Axis.Y2.TickmarkInterval = 0;
			this.ultraChart1.Axis.Z.Labels.Flip = false;
			this.ultraChart1.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near;
			this.ultraChart1.Axis.Z.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.Automatic;
			this.ultraChart1.Axis.Z.Labels.ItemFormatString = "";
			this.ultraChart1.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing;
			this.ultraChart1.Axis.Z.Labels.OrientationAngle = 0;
			this.ultraChart1.Axis.Z.Labels.SeriesFormatString = "";
			this.ultraChart1.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center;
			this.ultraChart1.Axis.Z.ScrollScale.Height = 10;
			this.ultraChart1.Axis.Z.ScrollScale.Visible = false;
			this.ultraChart1.Axis.Z.ScrollScale.Width = 15;
			this.ultraChart1.Axis.Z.TickmarkInterval = 0;
			this.ultraChart1.Axis.Z2.Labels.Flip = false;
			this.ultraChart1.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near;
			this.ultraChart1.Axis.Z2.Labels.ItemFormat = Infragistics.UltraChart.Shared.Styles.AxisItemLabelFormat.Automatic;
			this.ultraChart1.Axis.Z2.Labels.ItemFormatString = "";
			this.ultraChart1.Axis.Z2.Labels.OrientationAngle = 0;
			this.ultraChart1.Axis.Z2.Labels.SeriesFormatString = "";
			this.ultraChart1.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center;
			this.ultraChart1.Axis.Z2.ScrollScale.Height = 10;
			this.ultraChart1.Axis.Z2.ScrollScale.Visible = false;
			this.ultraChart1.Axis.Z2.ScrollScale.Width = 15;
			this.ultraChart1.Axis.Z2.TickmarkInterval = 0;
			this.ultraChart1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("ultraChart1.BackgroundImage")));
			this.ultraChart1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("ultraChart1.Dock")));
			this.ultraChart1.Enabled = ((bool)(resources.GetObject ("ultraChart1.Enabled")));
			this.ultraChart1.Font = ((System.Drawing.Font)(resources.GetObject ("ultraChart1.Font")));
			this.ultraChart1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("ultraChart1.ImeMode")));
			this.ultraChart1.Location = ((System.Drawing.Point)(resources.GetObject ("ultraChart1.Location")));
			this.ultraChart1.Name = "ultraChart1";
			this.ultraChart1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("ultraChart1.RightToLeft")));
			this.ultraChart1.Size = ((System.Drawing.Size)(resources.GetObject ("ultraChart1.Size")));
			this.ultraChart1.TabIndex = ((int)(resources.GetObject ("ultraChart1.TabIndex")));
			this.ultraChart1.TitleTop.Text = "Infragistics UltraChart";
			this.ultraChart1.Visible = ((bool)(resources.GetObject ("ultraChart1.Visible")));
			// 
			// newLabelControl1
			// 
			this.newLabelControl1.AccessibleDescription = resources.GetString ("newLabelControl1.AccessibleDescription");
			this.newLabelControl1.AccessibleName = resources.GetString ("newLabelControl1.AccessibleName");
			this.newLabelControl1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("newLabelControl1.Anchor")));
			this.newLabelControl1.AutoScroll = ((bool)(resources.GetObject ("newLabelControl1.AutoScroll")));
			this.newLabelControl1.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("newLabelControl1.AutoScrollMargin")));
			this.newLabelControl1.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("newLabelControl1.AutoScrollMinSize")));
			this.newLabelControl1.BackColor = System.Drawing.Color.White;
			this.newLabelControl1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("newLabelControl1.BackgroundImage")));
			this.newLabelControl1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("newLabelControl1.Dock")));
			this.newLabelControl1.Enabled = ((bool)(resources.GetObject ("newLabelControl1.Enabled")));
			this.newLabelControl1.Font = ((System.Drawing.Font)(resources.GetObject ("newLabelControl1.Font")));
			this.newLabelControl1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("newLabelControl1.ImeMode")));
			this.newLabelControl1.Location = ((System.Drawing.Point)(resources.GetObject ("newLabelControl1.Location")));
			this.newLabelControl1.Name = "newLabelControl1";
			this.newLabelControl1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("newLabelControl1.RightToLeft")));
			this.newLabelControl1.Size = ((System.Drawing.Size)(resources.GetObject ("newLabelControl1.Size")));
			this.newLabelControl1.TabIndex = ((int)(resources.GetObject ("newLabelControl1.TabIndex")));
			this.newLabelControl1.Text1 = "Chart Type ";
			this.newLabelControl1.Text2 = "Please select chart type";
			this.newLabelControl1.Visible = ((bool)(resources.GetObject ("newLabelControl1.Visible")));
			// 
			// splitter1
			// 
			this.splitter1.AccessibleDescription = resources.GetString ("splitter1.AccessibleDescription");
			this.splitter1.AccessibleName = resources.GetString ("splitter1.AccessibleName");
			this.splitter1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("splitter1.Anchor")));
			this.splitter1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("splitter1.BackgroundImage")));
			this.splitter1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("splitter1.Dock")));
			this.splitter1.Enabled = ((bool)(resources.GetObject ("splitter1.Enabled")));
			this.splitter1.Font = ((System.Drawing.Font)(resources.GetObject ("splitter1.Font")));
			this.splitter1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("splitter1.ImeMode")));
			this.splitter1.Location = ((System.Drawing.Point)(resources.GetObject ("splitter1.Location")));
			this.splitter1.MinExtra = ((int)(resources.GetObject ("splitter1.MinExtra")));
			this.splitter1.MinSize = ((int)(resources.GetObject ("splitter1.MinSize")));
			this.splitter1.Name = "splitter1";
			this.splitter1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("splitter1.RightToLeft")));
			this.splitter1.Size = ((System.Drawing.Size)(resources.GetObject ("splitter1.Size")));
			this.splitter1.TabIndex = ((int)(resources.GetObject ("splitter1.TabIndex")));
			this.splitter1.TabStop = false;
			this.splitter1.Visible = ((bool)(resources.GetObject ("splitter1.Visible")));
			// 
			// listBox1
			// 
			this.listBox1.AccessibleDescription = resources.GetString ("listBox1.AccessibleDescription");
			this.listBox1.AccessibleName = resources.GetString ("listBox1.AccessibleName");
			this.listBox1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("listBox1.Anchor")));
			this.listBox1.AutoScroll = ((bool)(resources.GetObject ("listBox1.AutoScroll")));
			this.listBox1.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("listBox1.AutoScrollMargin")));
			this.listBox1.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("listBox1.AutoScrollMinSize")));
			this.listBox1.BackColor = System.Drawing.SystemColors.Window;
			this.listBox1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("listBox1.BackgroundImage")));
			this.listBox1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("listBox1.Dock")));
			this.listBox1.Enabled = ((bool)(resources.GetObject ("listBox1.Enabled")));
			this.listBox1.Font = ((System.Drawing.Font)(resources.GetObject ("listBox1.Font")));
			this.listBox1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("listBox1.ImeMode")));
			this.listBox1.Location = ((System.Drawing.Point)(resources.GetObject ("listBox1.Location")));
			this.listBox1.Name = "listBox1";
			this.listBox1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("listBox1.RightToLeft")));
			this.listBox1.Size = ((System.Drawing.Size)(resources.GetObject ("listBox1.Size")));
			this.listBox1.TabIndex = ((int)(resources.GetObject ("listBox1.TabIndex")));
			this.listBox1.Visible = ((bool)(resources.GetObject ("listBox1.Visible")));
			// 
			// panel4
			// 
			this.panel4.AccessibleDescription = resources.GetString ("panel4.AccessibleDescription");
			this.panel4.AccessibleName = resources.GetString ("panel4.AccessibleName");
			this.panel4.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel4.Anchor")));
			this.panel4.AutoScroll = ((bool)(resources.GetObject ("panel4.AutoScroll")));
			this.panel4.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel4.AutoScrollMargin")));
			this.panel4.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel4.AutoScrollMinSize")));
			this.panel4.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel4.BackgroundImage")));
			this.panel4.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel4.Dock")));
			this.panel4.Enabled = ((bool)(resources.GetObject ("panel4.Enabled")));
			this.panel4.Font = ((System.Drawing.Font)(resources.GetObject ("panel4.Font")));
			this.panel4.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel4.ImeMode")));
			this.panel4.Location = ((System.Drawing.Point)(resources.GetObject ("panel4.Location")));
			this.panel4.Name = "panel4";
			this.panel4.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel4.RightToLeft")));
			this.panel4.Size = ((System.Drawing.Size)(resources.GetObject ("panel4.Size")));
			this.panel4.TabIndex = ((int)(resources.GetObject ("panel4.TabIndex")));
			this.panel4.Text = resources.GetString ("panel4.Text");
			this.panel4.Visible = ((bool)(resources.GetObject ("panel4.Visible")));
			// 
			// panel3
			// 
			this.panel3.AccessibleDescription = resources.GetString ("panel3.AccessibleDescription");
			this.panel3.AccessibleName = resources.GetString ("panel3.AccessibleName");
			this.panel3.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel3.Anchor")));
			this.panel3.AutoScroll = ((bool)(resources.GetObject ("panel3.AutoScroll")));
			this.panel3.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel3.AutoScrollMargin")));
			this.panel3.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel3.AutoScrollMinSize")));
			this.panel3.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel3.BackgroundImage")));
			this.panel3.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel3.Dock")));
			this.panel3.Enabled = ((bool)(resources.GetObject ("panel3.Enabled")));
			this.panel3.Font = ((System.Drawing.Font)(resources.GetObject ("panel3.Font")));
			this.panel3.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel3.ImeMode")));
			this.panel3.Location = ((System.Drawing.Point)(resources.GetObject ("panel3.Location")));
			this.panel3.Name = "panel3";
			this.panel3.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel3.RightToLeft")));
			this.panel3.Size = ((System.Drawing.Size)(resources.GetObject ("panel3.Size")));
			this.panel3.TabIndex = ((int)(resources.GetObject ("panel3.TabIndex")));
			this.panel3.Text = resources.GetString ("panel3.Text");
			this.panel3.Visible = ((bool)(resources.GetObject ("panel3.Visible")));
			// 
			// panel2
			// 
			this.panel2.AccessibleDescription = resources.GetString ("panel2.AccessibleDescription");
			this.panel2.AccessibleName = resources.GetString ("panel2.AccessibleName");
			this.panel2.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel2.Anchor")));
			this.panel2.AutoScroll = ((bool)(resources.GetObject ("panel2.AutoScroll")));
			this.panel2.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel2.AutoScrollMargin")));
			this.panel2.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel2.AutoScrollMinSize")));
			this.panel2.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel2.BackgroundImage")));
			this.panel2.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel2.Dock")));
			this.panel2.Enabled = ((bool)(resources.GetObject ("panel2.Enabled")));
			this.panel2.Font = ((System.Drawing.Font)(resources.GetObject ("panel2.Font")));
			this.panel2.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel2.ImeMode")));
			this.panel2.Location = ((System.Drawing.Point)(resources.GetObject ("panel2.Location")));
			this.panel2.Name = "panel2";
			this.panel2.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel2.RightToLeft")));
			this.panel2.Size = ((System.Drawing.Size)(resources.GetObject ("panel2.Size")));
			this.panel2.TabIndex = ((int)(resources.GetObject ("panel2.TabIndex")));
			this.panel2.Text = resources.GetString ("panel2.Text");
			this.panel2.Visible = ((bool)(resources.GetObject ("panel2.Visible")));
			// 
			// panel1
			// 
			this.panel1.AccessibleDescription = resources.GetString ("panel1.AccessibleDescription");
			this.panel1.AccessibleName = resources.GetString ("panel1.AccessibleName");
			this.panel1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel1.Anchor")));
			this.panel1.AutoScroll = ((bool)(resources.GetObject ("panel1.AutoScroll")));
			this.panel1.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel1.AutoScrollMargin")));
			this.panel1.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel1.AutoScrollMinSize")));
			this.panel1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel1.BackgroundImage")));
			this.panel1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel1.Dock")));
			this.panel1.Enabled = ((bool)(resources.GetObject ("panel1.Enabled")));
			this.panel1.Font = ((System.Drawing.Font)(resources.GetObject ("panel1.Font")));
			this.panel1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel1.ImeMode")));
			this.panel1.Location = ((System.Drawing.Point)(resources.GetObject ("panel1.Location")));
			this.panel1.Name = "panel1";
			this.panel1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel1.RightToLeft")));
			this.panel1.Size = ((System.Drawing.Size)(resources.GetObject ("panel1.Size")));
			this.panel1.TabIndex = ((int)(resources.GetObject ("panel1.TabIndex")));
			this.panel1.Text = resources.GetString ("panel1.Text");
			this.panel1.Visible = ((bool)(resources.GetObject ("panel1.Visible")));
			// 
			// datalabels
			// 
			this.datalabels.AccessibleDescription = resources.GetString ("datalabels.AccessibleDescription");
			this.datalabels.AccessibleName = resources.GetString ("datalabels.AccessibleName");
			this.datalabels.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("datalabels.Anchor")));
			this.datalabels.AutoScroll = ((bool)(resources.GetObject ("datalabels.AutoScroll")));
			this.datalabels.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("datalabels.AutoScrollMargin")));
			this.datalabels.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("datalabels.AutoScrollMinSize")));
			this.datalabels.BackColor = System.Drawing.SystemColors.Window;
			this.datalabels.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("datalabels.BackgroundImage")));
			this.datalabels.Controls.AddRange (new System.Windows.Forms.Control[] {
																					  this.panel65,
																					  this.splitter12,
																					  this.panel64,
																					  this.panel63,
																					  this.panel62,
																					  this.panel61,
																					  this.panel60});
			this.datalabels.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("datalabels.Dock")));
			this.datalabels.Enabled = ((bool)(resources.GetObject ("datalabels.Enabled")));
			this.datalabels.Font = ((System.Drawing.Font)(resources.GetObject ("datalabels.Font")));
			this.datalabels.ImageIndex = ((int)(resources.GetObject ("datalabels.ImageIndex")));
			this.datalabels.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("datalabels.ImeMode")));
			this.datalabels.Location = ((System.Drawing.Point)(resources.GetObject ("datalabels.Location")));
			this.datalabels.Name = "datalabels";
			this.datalabels.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("datalabels.RightToLeft")));
			this.datalabels.Size = ((System.Drawing.Size)(resources.GetObject ("datalabels.Size")));
			this.datalabels.TabIndex = ((int)(resources.GetObject ("datalabels.TabIndex")));
			this.datalabels.Text = resources.GetString ("datalabels.Text");
			this.datalabels.ToolTipText = resources.GetString ("datalabels.ToolTipText");
			this.datalabels.Visible = ((bool)(resources.GetObject ("datalabels.Visible")));
			// 
			// panel65
			// 
			this.panel65.AccessibleDescription = resources.GetString ("panel65.AccessibleDescription");
			this.panel65.AccessibleName = resources.GetString ("panel65.AccessibleName");
			this.panel65.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel65.Anchor")));
			this.panel65.AutoScroll = ((bool)(resources.GetObject ("panel65.AutoScroll")));
			this.panel65.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel65.AutoScrollMargin")));
			this.panel65.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel65.AutoScrollMinSize")));
			this.panel65.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel65.BackgroundImage")));
			this.panel65.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel65.Dock")));
			this.panel65.Enabled = ((bool)(resources.GetObject ("panel65.Enabled")));
			this.panel65.Font = ((System.Drawing.Font)(resources.GetObject ("panel65.Font")));
			this.panel65.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel65.ImeMode")));
			this.panel65.Location = ((System.Drawing.Point)(resources.GetObject ("panel65.Location")));
			this.panel65.Name = "panel65";
			this.panel65.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel65.RightToLeft")));
			this.panel65.Size = ((System.Drawing.Size)(resources.GetObject ("panel65.Size")));
			this.panel65.TabIndex = ((int)(resources.GetObject ("panel65.TabIndex")));
			this.panel65.Text = resources.GetString ("panel65.Text");
			this.panel65.Visible = ((bool)(resources.GetObject ("panel65.Visible")));
			// 
			// splitter12
			// 
			this.splitter12.AccessibleDescription = resources.GetString ("splitter12.AccessibleDescription");
			this.splitter12.AccessibleName = resources.GetString ("splitter12.AccessibleName");
			this.splitter12.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("splitter12.Anchor")));
			this.splitter12.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("splitter12.BackgroundImage")));
			this.splitter12.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("splitter12.Dock")));
			this.splitter12.Enabled = ((bool)(resources.GetObject ("splitter12.Enabled")));
			this.splitter12.Font = ((System.Drawing.Font)(resources.GetObject ("splitter12.Font")));
			this.splitter12.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("splitter12.ImeMode")));
			this.splitter12.Location = ((System.Drawing.Point)(resources.GetObject ("splitter12.Location")));
			this.splitter12.MinExtra = ((int)(resources.GetObject ("splitter12.MinExtra")));
			this.splitter12.MinSize = ((int)(resources.GetObject ("splitter12.MinSize")));
			this.splitter12.Name = "splitter12";
			this.splitter12.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("splitter12.RightToLeft")));
			this.splitter12.Size = ((System.Drawing.Size)(resources.GetObject ("splitter12.Size")));
			this.splitter12.TabIndex = ((int)(resources.GetObject ("splitter12.TabIndex")));
			this.splitter12.TabStop = false;
			this.splitter12.Visible = ((bool)(resources.GetObject ("splitter12.Visible")));
			// 
			// panel64
			// 
			this.panel64.AccessibleDescription = resources.GetString ("panel64.AccessibleDescription");
			this.panel64.AccessibleName = resources.GetString ("panel64.AccessibleName");
			this.panel64.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject ("panel64.Anchor")));
			this.panel64.AutoScroll = ((bool)(resources.GetObject ("panel64.AutoScroll")));
			this.panel64.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject ("panel64.AutoScrollMargin")));
			this.panel64.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject ("panel64.AutoScrollMinSize")));
			this.panel64.BackgroundImage = ((System.Drawing.Image)(resources.GetObject ("panel64.BackgroundImage")));
			this.panel64.Controls.AddRange (new System.Windows.Forms.Control[] {
																				   this.pictureBox7,
																				   this.pictureBox6,
																				   this.label4,
																				   this.pictureBox2,
																				   this.checkBox12,
																				   this.checkBox11,
																				   this.checkBox10,
																				   this.checkBox9});
			this.panel64.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject ("panel64.Dock")));
			this.panel64.Enabled = ((bool)(resources.GetObject ("panel64.Enabled")));
			this.panel64.Font = ((System.Drawing.Font)(resources.GetObject ("panel64.Font")));
			this.panel64.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject ("panel64.ImeMode")));
			this.panel64.Location = ((System.Drawing.Point)(resources.GetObject ("panel64.Location")));
			this.panel64.Name = "panel64";
			this.panel64.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject ("panel64.RightToLeft")));
			this.InitializeComponentPart2 ();
			this.InitializeComponentPart3 ();
			this.InitializeComponentPart4 ();
			this.InitializeComponentPart5 ();
			this.InitializeComponentPart6 ();
		}
	}
}
