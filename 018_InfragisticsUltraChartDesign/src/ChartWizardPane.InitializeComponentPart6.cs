/*
 * Loads each remaining control's layout, text and visibility from the pane's resources, wires its
 * event handlers, then ends initialization and resumes layout on the listed containers.
 */
using System;
using System.Drawing;
using Infragistics.Shared;
using System.ComponentModel;
using System.Windows.Forms;
using Infragistics.UltraChart.Core.Layers;
using Infragistics.Win.UltraWinTabControl;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Data.Serialization;
using Infragistics.UltraChart.Data;

namespace Infragistics.UltraChart.Design
{
	public partial class ChartWizardPane : System.Windows.Forms.UserControl
	{
		#region InitializeComponentPart6

		/// <summary>
		/// Only sets properties, so every referenced control field must already be created, or a
		/// NullReferenceException is thrown.
		/// </summary>
		private void InitializeComponentPart6()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(ChartWizardPane));
			
			// 
			// panel38
			// 
			this.panel38.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel38.RightToLeft")));
			this.panel38.Size = ((System.Drawing.Size)(resources.GetObject("panel38.Size")));
			this.panel38.TabIndex = ((int)(resources.GetObject("panel38.TabIndex")));
			this.panel38.Text = resources.GetString("panel38.Text");
			this.panel38.Visible = ((bool)(resources.GetObject("panel38.Visible")));
			// 
			// checkBox4
			// 
			this.checkBox4.AccessibleDescription = ((string)(resources.GetObject("checkBox4.AccessibleDescription")));
			this.checkBox4.AccessibleName = ((string)(resources.GetObject("checkBox4.AccessibleName")));
			this.checkBox4.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("checkBox4.Anchor")));
			this.checkBox4.Appearance = ((System.Windows.Forms.Appearance)(resources.GetObject("checkBox4.Appearance")));
			this.checkBox4.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("checkBox4.BackgroundImage")));
			this.checkBox4.CheckAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("checkBox4.CheckAlign")));
			this.checkBox4.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("checkBox4.Dock")));
			this.checkBox4.Enabled = ((bool)(resources.GetObject("checkBox4.Enabled")));
			this.checkBox4.FlatStyle = ((System.Windows.Forms.FlatStyle)(resources.GetObject("checkBox4.FlatStyle")));
			this.checkBox4.Font = ((System.Drawing.Font)(resources.GetObject("checkBox4.Font")));
			this.checkBox4.Image = ((System.Drawing.Image)(resources.GetObject("checkBox4.Image")));
			this.checkBox4.ImageAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("checkBox4.ImageAlign")));
			this.checkBox4.ImageIndex = ((int)(resources.GetObject("checkBox4.ImageIndex")));
			this.checkBox4.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("checkBox4.ImeMode")));
			this.checkBox4.Location = ((System.Drawing.Point)(resources.GetObject("checkBox4.Location")));
			this.checkBox4.Name = "checkBox4";
			this.checkBox4.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("checkBox4.RightToLeft")));
			this.checkBox4.Size = ((System.Drawing.Size)(resources.GetObject("checkBox4.Size")));
			this.checkBox4.TabIndex = ((int)(resources.GetObject("checkBox4.TabIndex")));
			this.checkBox4.Text = resources.GetString("checkBox4.Text");
			this.checkBox4.TextAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("checkBox4.TextAlign")));
			this.checkBox4.Visible = ((bool)(resources.GetObject("checkBox4.Visible")));
			this.checkBox4.CheckedChanged += new System.EventHandler(this.checkBox4_CheckedChanged);
			// 
			// checkBox2
			// 
			this.checkBox2.AccessibleDescription = ((string)(resources.GetObject("checkBox2.AccessibleDescription")));
			this.checkBox2.AccessibleName = ((string)(resources.GetObject("checkBox2.AccessibleName")));
			this.checkBox2.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("checkBox2.Anchor")));
			this.checkBox2.Appearance = ((System.Windows.Forms.Appearance)(resources.GetObject("checkBox2.Appearance")));
			this.checkBox2.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("checkBox2.BackgroundImage")));
			this.checkBox2.CheckAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("checkBox2.CheckAlign")));
			this.checkBox2.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("checkBox2.Dock")));
			this.checkBox2.Enabled = ((bool)(resources.GetObject("checkBox2.Enabled")));
			this.checkBox2.FlatStyle = ((System.Windows.Forms.FlatStyle)(resources.GetObject("checkBox2.FlatStyle")));
			this.checkBox2.Font = ((System.Drawing.Font)(resources.GetObject("checkBox2.Font")));
			this.checkBox2.Image = ((System.Drawing.Image)(resources.GetObject("checkBox2.Image")));
			this.checkBox2.ImageAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("checkBox2.ImageAlign")));
			this.checkBox2.ImageIndex = ((int)(resources.GetObject("checkBox2.ImageIndex")));
			this.checkBox2.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("checkBox2.ImeMode")));
			this.checkBox2.Location = ((System.Drawing.Point)(resources.GetObject("checkBox2.Location")));
			this.checkBox2.Name = "checkBox2";
			this.checkBox2.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("checkBox2.RightToLeft")));
			this.checkBox2.Size = ((System.Drawing.Size)(resources.GetObject("checkBox2.Size")));
			this.checkBox2.TabIndex = ((int)(resources.GetObject("checkBox2.TabIndex")));
			this.checkBox2.Text = resources.GetString("checkBox2.Text");
			this.checkBox2.TextAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("checkBox2.TextAlign")));
			this.checkBox2.Visible = ((bool)(resources.GetObject("checkBox2.Visible")));
			this.checkBox2.CheckedChanged += new System.EventHandler(this.checkBox2_CheckedChanged);
			// 
			// checkBox1
			// 
			this.checkBox1.AccessibleDescription = ((string)(resources.GetObject("checkBox1.AccessibleDescription")));
			this.checkBox1.AccessibleName = ((string)(resources.GetObject("checkBox1.AccessibleName")));
			this.checkBox1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("checkBox1.Anchor")));
			this.checkBox1.Appearance = ((System.Windows.Forms.Appearance)(resources.GetObject("checkBox1.Appearance")));
			this.checkBox1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("checkBox1.BackgroundImage")));
			this.checkBox1.CheckAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("checkBox1.CheckAlign")));
			this.checkBox1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("checkBox1.Dock")));
			this.checkBox1.Enabled = ((bool)(resources.GetObject("checkBox1.Enabled")));
			this.checkBox1.FlatStyle = ((System.Windows.Forms.FlatStyle)(resources.GetObject("checkBox1.FlatStyle")));
			this.checkBox1.Font = ((System.Drawing.Font)(resources.GetObject("checkBox1.Font")));
			this.checkBox1.Image = ((System.Drawing.Image)(resources.GetObject("checkBox1.Image")));
			this.checkBox1.ImageAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("checkBox1.ImageAlign")));
			this.checkBox1.ImageIndex = ((int)(resources.GetObject("checkBox1.ImageIndex")));
			this.checkBox1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("checkBox1.ImeMode")));
			this.checkBox1.Location = ((System.Drawing.Point)(resources.GetObject("checkBox1.Location")));
			this.checkBox1.Name = "checkBox1";
			this.checkBox1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("checkBox1.RightToLeft")));
			this.checkBox1.Size = ((System.Drawing.Size)(resources.GetObject("checkBox1.Size")));
			this.checkBox1.TabIndex = ((int)(resources.GetObject("checkBox1.TabIndex")));
			this.checkBox1.Text = resources.GetString("checkBox1.Text");
			this.checkBox1.TextAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("checkBox1.TextAlign")));
			this.checkBox1.Visible = ((bool)(resources.GetObject("checkBox1.Visible")));
			this.checkBox1.CheckedChanged += new System.EventHandler(this.checkBox1_CheckedChanged);
			// 
			// label2
			// 
			this.label2.AccessibleDescription = ((string)(resources.GetObject("label2.AccessibleDescription")));
			this.label2.AccessibleName = ((string)(resources.GetObject("label2.AccessibleName")));
			this.label2.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("label2.Anchor")));
			this.label2.AutoSize = ((bool)(resources.GetObject("label2.AutoSize")));
			this.label2.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("label2.Dock")));
			this.label2.Enabled = ((bool)(resources.GetObject("label2.Enabled")));
			this.label2.Font = ((System.Drawing.Font)(resources.GetObject("label2.Font")));
			this.label2.Image = ((System.Drawing.Image)(resources.GetObject("label2.Image")));
			this.label2.ImageAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("label2.ImageAlign")));
			this.label2.ImageIndex = ((int)(resources.GetObject("label2.ImageIndex")));
			this.label2.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("label2.ImeMode")));
			this.label2.Location = ((System.Drawing.Point)(resources.GetObject("label2.Location")));
			this.label2.Name = "label2";
			this.label2.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("label2.RightToLeft")));
			this.label2.Size = ((System.Drawing.Size)(resources.GetObject("label2.Size")));
			this.label2.TabIndex = ((int)(resources.GetObject("label2.TabIndex")));
			this.label2.Text = resources.GetString("label2.Text");
			this.label2.TextAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("label2.TextAlign")));
			this.label2.Visible = ((bool)(resources.GetObject("label2.Visible")));
			// 
			// numericUpDown1
			// 
			this.numericUpDown1.AccessibleDescription = ((string)(resources.GetObject("numericUpDown1.AccessibleDescription")));
			this.numericUpDown1.AccessibleName = ((string)(resources.GetObject("numericUpDown1.AccessibleName")));
			this.numericUpDown1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("numericUpDown1.Anchor")));
			this.numericUpDown1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.numericUpDown1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("numericUpDown1.Dock")));
			this.numericUpDown1.Enabled = ((bool)(resources.GetObject("numericUpDown1.Enabled")));
			this.numericUpDown1.Font = ((System.Drawing.Font)(resources.GetObject("numericUpDown1.Font")));
			this.numericUpDown1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("numericUpDown1.ImeMode")));
			this.numericUpDown1.Location = ((System.Drawing.Point)(resources.GetObject("numericUpDown1.Location")));
			this.numericUpDown1.Minimum = new System.Decimal(new int[] {
																		   1,
																		   0,
																		   0,
																		   -2147483648});
			this.numericUpDown1.Name = "numericUpDown1";
			this.numericUpDown1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("numericUpDown1.RightToLeft")));
			this.numericUpDown1.Size = ((System.Drawing.Size)(resources.GetObject("numericUpDown1.Size")));
			this.numericUpDown1.TabIndex = ((int)(resources.GetObject("numericUpDown1.TabIndex")));
			this.numericUpDown1.TextAlign = ((System.Windows.Forms.HorizontalAlignment)(resources.GetObject("numericUpDown1.TextAlign")));
			this.numericUpDown1.ThousandsSeparator = ((bool)(resources.GetObject("numericUpDown1.ThousandsSeparator")));
			this.numericUpDown1.UpDownAlign = ((System.Windows.Forms.LeftRightAlignment)(resources.GetObject("numericUpDown1.UpDownAlign")));
			this.numericUpDown1.Value = new System.Decimal(new int[] {
																		 1,
																		 0,
																		 0,
																		 -2147483648});
			this.numericUpDown1.Visible = ((bool)(resources.GetObject("numericUpDown1.Visible")));
			this.numericUpDown1.ValueChanged += new System.EventHandler(this.numericUpDown1_ValueChanged);
			// 
			// panel37
			// 
			this.panel37.AccessibleDescription = ((string)(resources.GetObject("panel37.AccessibleDescription")));
			this.panel37.AccessibleName = ((string)(resources.GetObject("panel37.AccessibleName")));
			this.panel37.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel37.Anchor")));
			this.panel37.AutoScroll = ((bool)(resources.GetObject("panel37.AutoScroll")));
			this.panel37.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel37.AutoScrollMargin")));
			this.panel37.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel37.AutoScrollMinSize")));
			this.panel37.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel37.BackgroundImage")));
			this.panel37.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.propertyGrid1,
																				  this.pictureBox9,
																				  this.pictureBox8,
																				  this.cmdUnbindFromDataSource2});
			this.panel37.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel37.Dock")));
			this.panel37.Enabled = ((bool)(resources.GetObject("panel37.Enabled")));
			this.panel37.Font = ((System.Drawing.Font)(resources.GetObject("panel37.Font")));
			this.panel37.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel37.ImeMode")));
			this.panel37.Location = ((System.Drawing.Point)(resources.GetObject("panel37.Location")));
			this.panel37.Name = "panel37";
			this.panel37.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel37.RightToLeft")));
			this.panel37.Size = ((System.Drawing.Size)(resources.GetObject("panel37.Size")));
			this.panel37.TabIndex = ((int)(resources.GetObject("panel37.TabIndex")));
			this.panel37.Text = resources.GetString("panel37.Text");
			this.panel37.Visible = ((bool)(resources.GetObject("panel37.Visible")));
			// 
			// propertyGrid1
			// 
			this.propertyGrid1.AccessibleDescription = ((string)(resources.GetObject("propertyGrid1.AccessibleDescription")));
			this.propertyGrid1.AccessibleName = ((string)(resources.GetObject("propertyGrid1.AccessibleName")));
			this.propertyGrid1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("propertyGrid1.Anchor")));
			this.propertyGrid1.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("propertyGrid1.BackgroundImage")));
			this.propertyGrid1.CommandsBackColor = System.Drawing.Color.White;
			this.propertyGrid1.CommandsVisibleIfAvailable = true;
			this.propertyGrid1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("propertyGrid1.Dock")));
			this.propertyGrid1.Enabled = ((bool)(resources.GetObject("propertyGrid1.Enabled")));
			this.propertyGrid1.Font = ((System.Drawing.Font)(resources.GetObject("propertyGrid1.Font")));
			this.propertyGrid1.HelpVisible = ((bool)(resources.GetObject("propertyGrid1.HelpVisible")));
			this.propertyGrid1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("propertyGrid1.ImeMode")));
			this.propertyGrid1.LargeButtons = false;
			this.propertyGrid1.LineColor = System.Drawing.SystemColors.ScrollBar;
			this.propertyGrid1.Location = ((System.Drawing.Point)(resources.GetObject("propertyGrid1.Location")));
			this.propertyGrid1.Name = "propertyGrid1";
			this.propertyGrid1.PropertySort = System.Windows.Forms.PropertySort.Alphabetical;
			this.propertyGrid1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("propertyGrid1.RightToLeft")));
			this.propertyGrid1.Size = ((System.Drawing.Size)(resources.GetObject("propertyGrid1.Size")));
			this.propertyGrid1.TabIndex = ((int)(resources.GetObject("propertyGrid1.TabIndex")));
			this.propertyGrid1.Text = resources.GetString("propertyGrid1.Text");
			this.propertyGrid1.ToolbarVisible = false;
			this.propertyGrid1.ViewBackColor = System.Drawing.SystemColors.Window;
			this.propertyGrid1.ViewForeColor = System.Drawing.SystemColors.WindowText;
			this.propertyGrid1.Visible = ((bool)(resources.GetObject("propertyGrid1.Visible")));
			// 
			// pictureBox9
			// 
			this.pictureBox9.AccessibleDescription = ((string)(resources.GetObject("pictureBox9.AccessibleDescription")));
			this.pictureBox9.AccessibleName = ((string)(resources.GetObject("pictureBox9.AccessibleName")));
			this.pictureBox9.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("pictureBox9.Anchor")));
			this.pictureBox9.BackColor = System.Drawing.Color.Transparent;
			this.pictureBox9.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pictureBox9.BackgroundImage")));
			this.pictureBox9.Cursor = System.Windows.Forms.Cursors.Hand;
			this.pictureBox9.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("pictureBox9.Dock")));
			this.pictureBox9.Enabled = ((bool)(resources.GetObject("pictureBox9.Enabled")));
			this.pictureBox9.Font = ((System.Drawing.Font)(resources.GetObject("pictureBox9.Font")));
			this.pictureBox9.Image = ((System.Drawing.Bitmap)(resources.GetObject("pictureBox9.Image")));
			this.pictureBox9.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("pictureBox9.ImeMode")));
			this.pictureBox9.Location = ((System.Drawing.Point)(resources.GetObject("pictureBox9.Location")));
			this.pictureBox9.Name = "pictureBox9";
			this.pictureBox9.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("pictureBox9.RightToLeft")));
			this.pictureBox9.Size = ((System.Drawing.Size)(resources.GetObject("pictureBox9.Size")));
			this.pictureBox9.SizeMode = ((System.Windows.Forms.PictureBoxSizeMode)(resources.GetObject("pictureBox9.SizeMode")));
			this.pictureBox9.TabIndex = ((int)(resources.GetObject("pictureBox9.TabIndex")));
			this.pictureBox9.TabStop = false;
			this.pictureBox9.Text = resources.GetString("pictureBox9.Text");
			this.pictureBox9.Visible = ((bool)(resources.GetObject("pictureBox9.Visible")));
			// 
			// pictureBox8
			// 
			this.pictureBox8.AccessibleDescription = ((string)(resources.GetObject("pictureBox8.AccessibleDescription")));
			this.pictureBox8.AccessibleName = ((string)(resources.GetObject("pictureBox8.AccessibleName")));
			this.pictureBox8.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("pictureBox8.Anchor")));
			this.pictureBox8.BackColor = System.Drawing.Color.Transparent;
			this.pictureBox8.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pictureBox8.BackgroundImage")));
			this.pictureBox8.Cursor = System.Windows.Forms.Cursors.Hand;
			this.pictureBox8.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("pictureBox8.Dock")));
			this.pictureBox8.Enabled = ((bool)(resources.GetObject("pictureBox8.Enabled")));
			this.pictureBox8.Font = ((System.Drawing.Font)(resources.GetObject("pictureBox8.Font")));
			this.pictureBox8.Image = ((System.Drawing.Bitmap)(resources.GetObject("pictureBox8.Image")));
			this.pictureBox8.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("pictureBox8.ImeMode")));
			this.pictureBox8.Location = ((System.Drawing.Point)(resources.GetObject("pictureBox8.Location")));
			this.pictureBox8.Name = "pictureBox8";
			this.pictureBox8.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("pictureBox8.RightToLeft")));
			this.pictureBox8.Size = ((System.Drawing.Size)(resources.GetObject("pictureBox8.Size")));
			this.pictureBox8.SizeMode = ((System.Windows.Forms.PictureBoxSizeMode)(resources.GetObject("pictureBox8.SizeMode")));
			this.pictureBox8.TabIndex = ((int)(resources.GetObject("pictureBox8.TabIndex")));
			this.pictureBox8.TabStop = false;
			this.pictureBox8.Text = resources.GetString("pictureBox8.Text");
			this.pictureBox8.Visible = ((bool)(resources.GetObject("pictureBox8.Visible")));
			// 
			// cmdUnbindFromDataSource2
			// 
			this.cmdUnbindFromDataSource2.AccessibleDescription = ((string)(resources.GetObject("cmdUnbindFromDataSource2.AccessibleDescription")));
			this.cmdUnbindFromDataSource2.AccessibleName = ((string)(resources.GetObject("cmdUnbindFromDataSource2.AccessibleName")));
			this.cmdUnbindFromDataSource2.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("cmdUnbindFromDataSource2.Anchor")));
			this.cmdUnbindFromDataSource2.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("cmdUnbindFromDataSource2.BackgroundImage")));
			this.cmdUnbindFromDataSource2.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("cmdUnbindFromDataSource2.Dock")));
			this.cmdUnbindFromDataSource2.Enabled = ((bool)(resources.GetObject("cmdUnbindFromDataSource2.Enabled")));
			this.cmdUnbindFromDataSource2.Font = ((System.Drawing.Font)(resources.GetObject("cmdUnbindFromDataSource2.Font")));
			this.cmdUnbindFromDataSource2.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("cmdUnbindFromDataSource2.ImeMode")));
			this.cmdUnbindFromDataSource2.Location = ((System.Drawing.Point)(resources.GetObject("cmdUnbindFromDataSource2.Location")));
			this.cmdUnbindFromDataSource2.Name = "cmdUnbindFromDataSource2";
			this.cmdUnbindFromDataSource2.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("cmdUnbindFromDataSource2.RightToLeft")));
			this.cmdUnbindFromDataSource2.Size = ((System.Drawing.Size)(resources.GetObject("cmdUnbindFromDataSource2.Size")));
			this.cmdUnbindFromDataSource2.TabIndex = ((int)(resources.GetObject("cmdUnbindFromDataSource2.TabIndex")));
			this.cmdUnbindFromDataSource2.Text = resources.GetString("cmdUnbindFromDataSource2.Text");
			this.cmdUnbindFromDataSource2.Visible = ((bool)(resources.GetObject("cmdUnbindFromDataSource2.Visible")));
			this.cmdUnbindFromDataSource2.Click += new System.EventHandler(this.cmdUnbindFromDataSource2_Click);
			// 
			// panel16
			// 
			this.panel16.AccessibleDescription = ((string)(resources.GetObject("panel16.AccessibleDescription")));
			this.panel16.AccessibleName = ((string)(resources.GetObject("panel16.AccessibleName")));
			this.panel16.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel16.Anchor")));
			this.panel16.AutoScroll = ((bool)(resources.GetObject("panel16.AutoScroll")));
			this.panel16.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel16.AutoScrollMargin")));
			this.panel16.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel16.AutoScrollMinSize")));
			this.panel16.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel16.BackgroundImage")));
			this.panel16.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.panel18,
																				  this.panel17});
			this.panel16.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel16.Dock")));
			this.panel16.Enabled = ((bool)(resources.GetObject("panel16.Enabled")));
			this.panel16.Font = ((System.Drawing.Font)(resources.GetObject("panel16.Font")));
			this.panel16.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel16.ImeMode")));
			this.panel16.Location = ((System.Drawing.Point)(resources.GetObject("panel16.Location")));
			this.panel16.Name = "panel16";
			this.panel16.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel16.RightToLeft")));
			this.panel16.Size = ((System.Drawing.Size)(resources.GetObject("panel16.Size")));
			this.panel16.TabIndex = ((int)(resources.GetObject("panel16.TabIndex")));
			this.panel16.Text = resources.GetString("panel16.Text");
			this.panel16.Visible = ((bool)(resources.GetObject("panel16.Visible")));
			// 
			// panel18
			// 
			this.panel18.AccessibleDescription = ((string)(resources.GetObject("panel18.AccessibleDescription")));
			this.panel18.AccessibleName = ((string)(resources.GetObject("panel18.AccessibleName")));
			this.panel18.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel18.Anchor")));
			this.panel18.AutoScroll = ((bool)(resources.GetObject("panel18.AutoScroll")));
			this.panel18.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel18.AutoScrollMargin")));
			this.panel18.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel18.AutoScrollMinSize")));
			this.panel18.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel18.BackgroundImage")));
			this.panel18.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.label1});
			this.panel18.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel18.Dock")));
			this.panel18.Enabled = ((bool)(resources.GetObject("panel18.Enabled")));
			this.panel18.Font = ((System.Drawing.Font)(resources.GetObject("panel18.Font")));
			this.panel18.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel18.ImeMode")));
			this.panel18.Location = ((System.Drawing.Point)(resources.GetObject("panel18.Location")));
			this.panel18.Name = "panel18";
			this.panel18.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel18.RightToLeft")));
			this.panel18.Size = ((System.Drawing.Size)(resources.GetObject("panel18.Size")));
			this.panel18.TabIndex = ((int)(resources.GetObject("panel18.TabIndex")));
			this.panel18.Text = resources.GetString("panel18.Text");
			this.panel18.Visible = ((bool)(resources.GetObject("panel18.Visible")));
			// 
			// label1
			// 
			this.label1.AccessibleDescription = ((string)(resources.GetObject("label1.AccessibleDescription")));
			this.label1.AccessibleName = ((string)(resources.GetObject("label1.AccessibleName")));
			this.label1.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("label1.Anchor")));
			this.label1.AutoSize = ((bool)(resources.GetObject("label1.AutoSize")));
			this.label1.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("label1.Dock")));
			this.label1.Enabled = ((bool)(resources.GetObject("label1.Enabled")));
			this.label1.Font = ((System.Drawing.Font)(resources.GetObject("label1.Font")));
			this.label1.Image = ((System.Drawing.Image)(resources.GetObject("label1.Image")));
			this.label1.ImageAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("label1.ImageAlign")));
			this.label1.ImageIndex = ((int)(resources.GetObject("label1.ImageIndex")));
			this.label1.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("label1.ImeMode")));
			this.label1.Location = ((System.Drawing.Point)(resources.GetObject("label1.Location")));
			this.label1.Name = "label1";
			this.label1.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("label1.RightToLeft")));
			this.label1.Size = ((System.Drawing.Size)(resources.GetObject("label1.Size")));
			this.label1.TabIndex = ((int)(resources.GetObject("label1.TabIndex")));
			this.label1.Text = resources.GetString("label1.Text");
			this.label1.TextAlign = ((System.Drawing.ContentAlignment)(resources.GetObject("label1.TextAlign")));
			this.label1.Visible = ((bool)(resources.GetObject("label1.Visible")));
			// 
			// panel17
			// 
			this.panel17.AccessibleDescription = ((string)(resources.GetObject("panel17.AccessibleDescription")));
			this.panel17.AccessibleName = ((string)(resources.GetObject("panel17.AccessibleName")));
			this.panel17.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel17.Anchor")));
			this.panel17.AutoScroll = ((bool)(resources.GetObject("panel17.AutoScroll")));
			this.panel17.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel17.AutoScrollMargin")));
			this.panel17.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel17.AutoScrollMinSize")));
			this.panel17.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel17.BackgroundImage")));
			this.panel17.Controls.AddRange(new System.Windows.Forms.Control[] {
																				  this.pictureBox11});
			this.panel17.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel17.Dock")));
			this.panel17.Enabled = ((bool)(resources.GetObject("panel17.Enabled")));
			this.panel17.Font = ((System.Drawing.Font)(resources.GetObject("panel17.Font")));
			this.panel17.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel17.ImeMode")));
			this.panel17.Location = ((System.Drawing.Point)(resources.GetObject("panel17.Location")));
			this.panel17.Name = "panel17";
			this.panel17.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel17.RightToLeft")));
			this.panel17.Size = ((System.Drawing.Size)(resources.GetObject("panel17.Size")));
			this.panel17.TabIndex = ((int)(resources.GetObject("panel17.TabIndex")));
			this.panel17.Text = resources.GetString("panel17.Text");
			this.panel17.Visible = ((bool)(resources.GetObject("panel17.Visible")));
			// 
			// pictureBox11
			// 
			this.pictureBox11.AccessibleDescription = ((string)(resources.GetObject("pictureBox11.AccessibleDescription")));
			this.pictureBox11.AccessibleName = ((string)(resources.GetObject("pictureBox11.AccessibleName")));
			this.pictureBox11.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("pictureBox11.Anchor")));
			this.pictureBox11.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pictureBox11.BackgroundImage")));
			this.pictureBox11.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("pictureBox11.Dock")));
			this.pictureBox11.Enabled = ((bool)(resources.GetObject("pictureBox11.Enabled")));
			this.pictureBox11.Font = ((System.Drawing.Font)(resources.GetObject("pictureBox11.Font")));
			this.pictureBox11.Image = ((System.Drawing.Bitmap)(resources.GetObject("pictureBox11.Image")));
			this.pictureBox11.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("pictureBox11.ImeMode")));
			this.pictureBox11.Location = ((System.Drawing.Point)(resources.GetObject("pictureBox11.Location")));
			this.pictureBox11.Name = "pictureBox11";
			this.pictureBox11.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("pictureBox11.RightToLeft")));
			this.pictureBox11.Size = ((System.Drawing.Size)(resources.GetObject("pictureBox11.Size")));
			this.pictureBox11.SizeMode = ((System.Windows.Forms.PictureBoxSizeMode)(resources.GetObject("pictureBox11.SizeMode")));
			this.pictureBox11.TabIndex = ((int)(resources.GetObject("pictureBox11.TabIndex")));
			this.pictureBox11.TabStop = false;
			this.pictureBox11.Text = resources.GetString("pictureBox11.Text");
			this.pictureBox11.Visible = ((bool)(resources.GetObject("pictureBox11.Visible")));
			// 
			// panel11
			// 
			this.panel11.AccessibleDescription = ((string)(resources.GetObject("panel11.AccessibleDescription")));
			this.panel11.AccessibleName = ((string)(resources.GetObject("panel11.AccessibleName")));
			this.panel11.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel11.Anchor")));
			this.panel11.AutoScroll = ((bool)(resources.GetObject("panel11.AutoScroll")));
			this.panel11.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel11.AutoScrollMargin")));
			this.panel11.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel11.AutoScrollMinSize")));
			this.panel11.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel11.BackgroundImage")));
			this.panel11.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel11.Dock")));
			this.panel11.Enabled = ((bool)(resources.GetObject("panel11.Enabled")));
			this.panel11.Font = ((System.Drawing.Font)(resources.GetObject("panel11.Font")));
			this.panel11.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel11.ImeMode")));
			this.panel11.Location = ((System.Drawing.Point)(resources.GetObject("panel11.Location")));
			this.panel11.Name = "panel11";
			this.panel11.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel11.RightToLeft")));
			this.panel11.Size = ((System.Drawing.Size)(resources.GetObject("panel11.Size")));
			this.panel11.TabIndex = ((int)(resources.GetObject("panel11.TabIndex")));
			this.panel11.Text = resources.GetString("panel11.Text");
			this.panel11.Visible = ((bool)(resources.GetObject("panel11.Visible")));
			// 
			// panel12
			// 
			this.panel12.AccessibleDescription = ((string)(resources.GetObject("panel12.AccessibleDescription")));
			this.panel12.AccessibleName = ((string)(resources.GetObject("panel12.AccessibleName")));
			this.panel12.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel12.Anchor")));
			this.panel12.AutoScroll = ((bool)(resources.GetObject("panel12.AutoScroll")));
			this.panel12.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel12.AutoScrollMargin")));
			this.panel12.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel12.AutoScrollMinSize")));
			this.panel12.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel12.BackgroundImage")));
			this.panel12.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel12.Dock")));
			this.panel12.Enabled = ((bool)(resources.GetObject("panel12.Enabled")));
			this.panel12.Font = ((System.Drawing.Font)(resources.GetObject("panel12.Font")));
			this.panel12.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel12.ImeMode")));
			this.panel12.Location = ((System.Drawing.Point)(resources.GetObject("panel12.Location")));
			this.panel12.Name = "panel12";
			this.panel12.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel12.RightToLeft")));
			this.panel12.Size = ((System.Drawing.Size)(resources.GetObject("panel12.Size")));
			this.panel12.TabIndex = ((int)(resources.GetObject("panel12.TabIndex")));
			this.panel12.Text = resources.GetString("panel12.Text");
			this.panel12.Visible = ((bool)(resources.GetObject("panel12.Visible")));
			// 
			// panel13
			// 
			this.panel13.AccessibleDescription = ((string)(resources.GetObject("panel13.AccessibleDescription")));
			this.panel13.AccessibleName = ((string)(resources.GetObject("panel13.AccessibleName")));
			this.panel13.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("panel13.Anchor")));
			this.panel13.AutoScroll = ((bool)(resources.GetObject("panel13.AutoScroll")));
			this.panel13.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("panel13.AutoScrollMargin")));
			this.panel13.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("panel13.AutoScrollMinSize")));
			this.panel13.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("panel13.BackgroundImage")));
			this.panel13.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("panel13.Dock")));
			this.panel13.Enabled = ((bool)(resources.GetObject("panel13.Enabled")));
			this.panel13.Font = ((System.Drawing.Font)(resources.GetObject("panel13.Font")));
			this.panel13.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("panel13.ImeMode")));
			this.panel13.Location = ((System.Drawing.Point)(resources.GetObject("panel13.Location")));
			this.panel13.Name = "panel13";
			this.panel13.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("panel13.RightToLeft")));
			this.panel13.Size = ((System.Drawing.Size)(resources.GetObject("panel13.Size")));
			this.panel13.TabIndex = ((int)(resources.GetObject("panel13.TabIndex")));
			this.panel13.Text = resources.GetString("panel13.Text");
			this.panel13.Visible = ((bool)(resources.GetObject("panel13.Visible")));
			// 
			// pictureBox14
			// 
			this.pictureBox14.AccessibleDescription = ((string)(resources.GetObject("pictureBox14.AccessibleDescription")));
			this.pictureBox14.AccessibleName = ((string)(resources.GetObject("pictureBox14.AccessibleName")));
			this.pictureBox14.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("pictureBox14.Anchor")));
			this.pictureBox14.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("pictureBox14.BackgroundImage")));
			this.pictureBox14.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("pictureBox14.Dock")));
			this.pictureBox14.Enabled = ((bool)(resources.GetObject("pictureBox14.Enabled")));
			this.pictureBox14.Font = ((System.Drawing.Font)(resources.GetObject("pictureBox14.Font")));
			this.pictureBox14.Image = ((System.Drawing.Bitmap)(resources.GetObject("pictureBox14.Image")));
			this.pictureBox14.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("pictureBox14.ImeMode")));
			this.pictureBox14.Location = ((System.Drawing.Point)(resources.GetObject("pictureBox14.Location")));
			this.pictureBox14.Name = "pictureBox14";
			this.pictureBox14.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("pictureBox14.RightToLeft")));
			this.pictureBox14.Size = ((System.Drawing.Size)(resources.GetObject("pictureBox14.Size")));
			this.pictureBox14.SizeMode = ((System.Windows.Forms.PictureBoxSizeMode)(resources.GetObject("pictureBox14.SizeMode")));
			this.pictureBox14.TabIndex = ((int)(resources.GetObject("pictureBox14.TabIndex")));
			this.pictureBox14.TabStop = false;
			this.pictureBox14.Text = resources.GetString("pictureBox14.Text");
			this.pictureBox14.Visible = ((bool)(resources.GetObject("pictureBox14.Visible")));
			// 
			// ChartWizardPane
			// 
			this.AccessibleDescription = ((string)(resources.GetObject("$this.AccessibleDescription")));
			this.AccessibleName = ((string)(resources.GetObject("$this.AccessibleName")));
			this.Anchor = ((System.Windows.Forms.AnchorStyles)(resources.GetObject("$this.Anchor")));
			this.AutoScroll = ((bool)(resources.GetObject("$this.AutoScroll")));
			this.AutoScrollMargin = ((System.Drawing.Size)(resources.GetObject("$this.AutoScrollMargin")));
			this.AutoScrollMinSize = ((System.Drawing.Size)(resources.GetObject("$this.AutoScrollMinSize")));
			this.BackColor = System.Drawing.SystemColors.Window;
			this.BackgroundImage = ((System.Drawing.Image)(resources.GetObject("$this.BackgroundImage")));
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.tabControl1,
																		  this.pictureBox14});
			this.Dock = ((System.Windows.Forms.DockStyle)(resources.GetObject("$this.Dock")));
			this.Enabled = ((bool)(resources.GetObject("$this.Enabled")));
			this.Font = ((System.Drawing.Font)(resources.GetObject("$this.Font")));
			this.ImeMode = ((System.Windows.Forms.ImeMode)(resources.GetObject("$this.ImeMode")));
			this.Location = ((System.Drawing.Point)(resources.GetObject("$this.Location")));
			this.Name = "ChartWizardPane";
			this.RightToLeft = ((System.Windows.Forms.RightToLeft)(resources.GetObject("$this.RightToLeft")));
			this.Size = ((System.Drawing.Size)(resources.GetObject("$this.Size")));
			this.TabIndex = ((int)(resources.GetObject("$this.TabIndex")));
			this.Visible = ((bool)(resources.GetObject("$this.Visible")));
			this.Load += new System.EventHandler(this.ChartWizardPane_Load);
			this.tabControl1.ResumeLayout(false);
			this.charttype.ResumeLayout(false);
			this.panel5.ResumeLayout(false);
			this.panel20.ResumeLayout(false);
			this.panel6.ResumeLayout(false);
			this.panel8.ResumeLayout(false);
			this.panel10.ResumeLayout(false);
			this.panel7.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.ultraChart1)).EndInit();
			this.datalabels.ResumeLayout(false);
			this.panel64.ResumeLayout(false);
			this.axes.ResumeLayout(false);
			this.panel43.ResumeLayout(false);
			this.panel46.ResumeLayout(false);
			this.roundRectGroupBox3.ResumeLayout(false);
			this.colormodel.ResumeLayout(false);
			this.panel29.ResumeLayout(false);
			this.panel34.ResumeLayout(false);
			this.panel35.ResumeLayout(false);
			this.roundRectGroupBox4.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.ultraColorPicker2)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.ultraColorPicker1)).EndInit();
			this.panel9.ResumeLayout(false);
			this.legend.ResumeLayout(false);
			this.panel58.ResumeLayout(false);
			this.roundRectGroupBox2.ResumeLayout(false);
			this.charttitle.ResumeLayout(false);
			this.panel21.ResumeLayout(false);
			this.panel22.ResumeLayout(false);
			this.panel24.ResumeLayout(false);
			this.chartdata.ResumeLayout(false);
			this.panel14.ResumeLayout(false);
			this.panel19.ResumeLayout(false);
			this.panel38.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.numericUpDown1)).EndInit();
			this.panel37.ResumeLayout(false);
			this.panel16.ResumeLayout(false);
			this.panel18.ResumeLayout(false);
			this.panel17.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion
	}
}
