/*
 * Runs a multi-step dialog that edits a chart component through an embedded wizard pane. Callers
 * get the shared instance from Create and call ShowDialog(component), which hands the component
 * and its Site to the pane. Back and Next move curr_tab within 0..maxi_tab and push it to the
 * pane, and UpdateStatus then reads the pane's tab back to set the buttons and the title. Finish
 * hides the form, has the pane apply its settings, invalidates the chart and raises a
 * component-changed notification, while Cancel only hides. Double-clicking the lower panel cycles
 * the title skin through theme images, and one paint element is shared across the title, button
 * box and tabs.
 */
#region Using directives

using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.Drawing;

using System.Xml.Serialization;
using System.Reflection;
using Infragistics.UltraChart.Shared.Styles;
using System.ComponentModel.Design;
using Infragistics.UltraChart.Core;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Shared.Serialization;
using System.ComponentModel.Design.Serialization;


#endregion


namespace Infragistics.UltraChart.Design
{
	/// <summary>
	/// Wizard dialog that walks through the configuration of a chart component.
	/// </summary>
	public class ChartWizard : Form
	{
		private System.Windows.Forms.PictureBox pictureBox3;
		private System.Windows.Forms.Label lblDialogTitle;
		private System.Windows.Forms.Panel panel1;
		private ChartWizardPane chartWizardPane1;
		private Infragistics.Win.Misc.UltraButton button1;
		private Infragistics.Win.Misc.UltraButton button2;
		private Infragistics.Win.Misc.UltraButton button3;
		private Infragistics.Win.Misc.UltraButton button4;
		private RoundRectGroupBox roundRectGroupBox1;
		private System.Windows.Forms.Panel panel2;
		private PEPanel pnlTitle;
		private System.Windows.Forms.PictureBox pictureBox2;
		private System.Windows.Forms.PictureBox pictureBox4;
		/// <summary>
		/// Shared instance returned by Create; Finish and Cancel hide the form instead of closing
		/// it, so the same form and pane can be shown again.
		/// </summary>
		public static ChartWizard ChartWiz = null;

		/// <summary>
		///   <para>Returns the shared instance of the chart wizard, creating it on first use.
		///   </para>
		/// </summary>
		/// <returns>ChartWizard object.
		/// </returns>
		public static ChartWizard Create()
		{
			if (ChartWiz == null)
			{
				ChartWiz = new ChartWizard();
			}

			return ChartWiz;
		}

		private object _Component;

		private ComponentDesigner _CurrentDesigner;
		private ThemeSkin themeSkin;

		private System.ComponentModel.Container components = null;
		/// <summary>
		/// Tab index runs from 0 to maxi_tab, so maxi_tab 6 gives seven steps; curr_theme indexes
		/// themeSkin.Elements and wraps after maxi_theme.
		/// </summary>
		private int curr_tab = 0;
		private int maxi_tab = 6;
		private int curr_theme = 0;
		private int maxi_theme = 14;

		public ChartWizard()
		{
			InitializeComponent();

			lblDialogTitle.Font = new Font(SR.GetString("SR_WizardTitleFontName"), float.Parse(SR.GetString("SR_WizardTitleFontSize")));
			button1.Text = SR.GetString("Button_Finish_Text");
			button2.Text = SR.GetString("Button_Next_Text");
			button3.Text = SR.GetString("Button_Back_Text");
			button4.Text = SR.GetString("Button_Cancel_Text");

			// The title uses 1-based numbers: with curr_tab 0 and maxi_tab 6 the format receives 1
			// and 7.
			lblDialogTitle.Text = this.Text = string.Format(SR.GetString("Wizard_Title_Text"),
					curr_tab + 1, maxi_tab + 1, this.chartWizardPane1.SelectedTabTitle);
		}

		public void ShowDialog(System.ComponentModel.IComponent component)
		{
			// The field is set directly so a null component is still stored, because the property
			// setter reads Site from the object.
			this._Component = component;
			if (component != null)
				this.Component = component;
			this.ShowDialog();
		}

		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		public object Component
		{
			get 
			{
				return this._Component;
			}

			set
			{
				this._Component = value;

				this.chartWizardPane1.Component = this._Component;
				// Site is read by reflection instead of through a typed interface; the pane keeps
				// it as DesignSite, which Finish later asks for IComponentChangeService.
				ISite sp = (ISite)this._Component.GetType().InvokeMember("Site", BindingFlags.GetProperty, null, this._Component, null);
				this.chartWizardPane1.DesignSite = sp;
			}
		}
		
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ChartWizard));
			Infragistics.UltraChart.Resources.Appearance.PaintElement paintElement1 = new Infragistics.UltraChart.Resources.Appearance.PaintElement();
			Infragistics.UltraChart.Resources.Appearance.PaintElement paintElement2 = new Infragistics.UltraChart.Resources.Appearance.PaintElement();
			Infragistics.UltraChart.Resources.Appearance.PaintElement paintElement3 = new Infragistics.UltraChart.Resources.Appearance.PaintElement();
			Infragistics.UltraChart.Resources.Appearance.PaintElement paintElement5 = new Infragistics.UltraChart.Resources.Appearance.PaintElement();
			this.pictureBox3 = new System.Windows.Forms.PictureBox();
			this.lblDialogTitle = new System.Windows.Forms.Label();
			this.panel1 = new System.Windows.Forms.Panel();
			this.panel2 = new System.Windows.Forms.Panel();
			this.roundRectGroupBox1 = new RoundRectGroupBox();
			this.button1 = new Infragistics.Win.Misc.UltraButton();
			this.button2 = new Infragistics.Win.Misc.UltraButton();
			this.button3 = new Infragistics.Win.Misc.UltraButton();
			this.button4 = new Infragistics.Win.Misc.UltraButton();
			this.chartWizardPane1 = new ChartWizardPane();
			this.pnlTitle = new PEPanel();
			this.pictureBox2 = new System.Windows.Forms.PictureBox();
			this.pictureBox4 = new System.Windows.Forms.PictureBox();
			this.panel1.SuspendLayout();
			this.panel2.SuspendLayout();
			this.roundRectGroupBox1.SuspendLayout();
			this.pnlTitle.SuspendLayout();
			this.SuspendLayout();
			// 
			// pictureBox3
			// 
			resources.ApplyResources(this.pictureBox3, "pictureBox3");
			this.pictureBox3.BackColor = System.Drawing.Color.Transparent;
			this.pictureBox3.Image = ((System.Drawing.Bitmap)(resources.GetObject("pictureBox3.Image")));
			this.pictureBox3.Name = "pictureBox3";
			this.pictureBox3.TabStop = false;
			// 
			// lblDialogTitle
			// 
			resources.ApplyResources(this.lblDialogTitle, "lblDialogTitle");
			this.lblDialogTitle.BackColor = System.Drawing.Color.Transparent;
			this.lblDialogTitle.ForeColor = System.Drawing.Color.White;
			this.lblDialogTitle.Name = "lblDialogTitle";
			// 
			// panel1
			// 
			resources.ApplyResources(this.panel1, "panel1");
			this.panel1.Controls.Add(this.panel2);
			this.panel1.Controls.Add(this.chartWizardPane1);
			this.panel1.Name = "panel1";
			// 
			// panel2
			// 
			resources.ApplyResources(this.panel2, "panel2");
			this.panel2.Controls.Add(this.roundRectGroupBox1);
			this.panel2.Name = "panel2";
			this.panel2.DoubleClick += new System.EventHandler(this.panel2_DoubleClick);
			// 
			// roundRectGroupBox1
			// 
			resources.ApplyResources(this.roundRectGroupBox1, "roundRectGroupBox1");
			this.roundRectGroupBox1.Controls.Add(this.button1);
			this.roundRectGroupBox1.Controls.Add(this.button2);
			this.roundRectGroupBox1.Controls.Add(this.button3);
			this.roundRectGroupBox1.Controls.Add(this.button4);
			this.roundRectGroupBox1.Name = "roundRectGroupBox1";
            this.roundRectGroupBox1.Roundness = 5;
            this.roundRectGroupBox1.TitleText = "";
            this.roundRectGroupBox1.UserLayerIndex = null;
			// 
			// button1
			// 
			resources.ApplyResources(this.button1, "button1");
			this.button1.HotTracking = true;
			this.button1.Name = "button1";
			this.button1.Click += new System.EventHandler(this.button1_Click);
			// 
			// button2
			// 
			resources.ApplyResources(this.button2, "button2");
			this.button2.HotTracking = true;
			this.button2.Name = "button2";
			this.button2.Click += new System.EventHandler(this.button2_Click);
			// 
			// button3
			// 
			resources.ApplyResources(this.button3, "button3");
			this.button3.HotTracking = true;
			this.button3.Name = "button3";
			this.button3.Click += new System.EventHandler(this.button3_Click);
			// 
			// button4
			// 
			resources.ApplyResources(this.button4, "button4");
			this.button4.HotTracking = true;
			this.button4.Name = "button4";
			this.button4.Click += new System.EventHandler(this.button4_Click);
			// 
			// chartWizardPane1
			// 
			resources.ApplyResources(this.chartWizardPane1, "chartWizardPane1");
			this.chartWizardPane1.BackColor = System.Drawing.SystemColors.Window;
			paintElement1.ElementType = PaintElementType.Gradient;
			paintElement1.Fill = System.Drawing.Color.FromArgb(10, 62,152);
			paintElement1.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.HorizontalCenter;
			paintElement1.FillStopColor = System.Drawing.Color.FromArgb(88, 134, 213);
			paintElement1.Stroke = System.Drawing.Color.White;
			this.chartWizardPane1.ListBoxPE = paintElement1;
			this.chartWizardPane1.Name = "chartWizardPane1";
			this.chartWizardPane1.SelectedTab = 0;
			paintElement2.ElementType = PaintElementType.Gradient;
			paintElement2.Fill = System.Drawing.Color.FromArgb(12, 64, 153);
			paintElement2.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.HorizontalCenter;
			paintElement2.FillStopColor = System.Drawing.Color.White;
			paintElement2.Stroke = System.Drawing.Color.FromArgb(12, 64, 153);
			paintElement2.StrokeWidth = 0;
			this.chartWizardPane1.TabNormalPE = paintElement2;
			paintElement3.ElementType = PaintElementType.Gradient;
			paintElement3.Fill = System.Drawing.Color.FromArgb(12, 64, 153);
			paintElement3.FillGradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.HorizontalCenter;
			paintElement3.FillStopColor = System.Drawing.Color.FromArgb(4, 101, 241);
			paintElement3.Stroke = System.Drawing.Color.FromArgb(12, 64, 153);
			paintElement3.StrokeWidth = 0;
			this.chartWizardPane1.TabOverPE = paintElement3;
			this.chartWizardPane1.TextPropBarPE = null;
			this.chartWizardPane1.WizardForm = null;
			// 
			// pnlTitle
			// 
			resources.ApplyResources(this.pnlTitle, "pnlTitle");
			this.pnlTitle.Controls.Add(this.pictureBox3);
			this.pnlTitle.Controls.Add(this.lblDialogTitle);
			this.pnlTitle.Name = "pnlTitle";
			// 
			// pictureBox2
			// 
			resources.ApplyResources(this.pictureBox2, "pictureBox2");
			this.pictureBox2.Image = ((System.Drawing.Bitmap)(resources.GetObject("pictureBox2.Image")));
			this.pictureBox2.Name = "pictureBox2";
			this.pictureBox2.TabStop = false;
			// 
			// pictureBox4
			// 
			resources.ApplyResources(this.pictureBox4, "pictureBox4");
			this.pictureBox4.Image = ((System.Drawing.Bitmap)(resources.GetObject("pictureBox4.Image")));
			this.pictureBox4.Name = "pictureBox4";
			this.pictureBox4.TabStop = false;
			// 
			// ChartWizard
			// 
			resources.ApplyResources(this, "$this");
			this.BackColor = System.Drawing.SystemColors.Window;
			this.ControlBox = false;
			this.Controls.Add(this.pnlTitle);
			this.Controls.Add(this.panel1);
			this.Controls.Add(this.pictureBox2);
			this.Controls.Add(this.pictureBox4);
			this.Name = "ChartWizard";
			this.Load += new System.EventHandler(this.Form1_Load);
			this.panel1.ResumeLayout(false);
			this.panel2.ResumeLayout(false);
			this.roundRectGroupBox1.ResumeLayout(false);
			this.pnlTitle.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// The main entry point for the application.
		/// </summary>
		[STAThread()]
		static void Main() 
		{
			// Standalone entry point that runs the wizard with no component attached.
			Application.Run( new ChartWizard() );
		}

		private void button4_Click(object sender, EventArgs e)
		{
			// Cancel only hides the form; ApplySettings is not called.
			this.Hide();
		}

		private void button3_Click(object sender, EventArgs e)
		{
			// Back stops at 0, so pressing it on the first step keeps the first step selected.
			this.curr_tab--;
			if(this.curr_tab<0)
			{
				this.curr_tab=0;
			}
			SetSelectTab();
			UpdateStatus();
		}

		private void button2_Click(object sender, EventArgs e)
		{
			// Next stops at maxi_tab, so at step 6 it stays on 6.
			this.curr_tab++;
			if(this.curr_tab>maxi_tab)
			{
				this.curr_tab=maxi_tab;
			}
			SetSelectTab();
			UpdateStatus();
		}



		public ComponentDesigner CurrentDesigner
		{
			get
			{
				return _CurrentDesigner;
			}

			set
			{
				_CurrentDesigner = value;
			}
		}

		private void button1_Click(object sender, EventArgs e)
		{
			// ApplySettings must run before the chart is invalidated and the change is announced,
			// so that both see the new settings.
			this.Hide();
			chartWizardPane1.ApplySettings();
			((IChartComponent)_Component).Invalidate(CacheLevel.DataLevel);

			// Let the property grid know the chart has changed.
			System.ComponentModel.TypeDescriptor.Refresh(this._Component);
			IComponentChangeService oChangeService = (IComponentChangeService)chartWizardPane1.DesignSite.GetService(typeof(IComponentChangeService));
			PropertyDescriptorCollection propDescriptorCollection = TypeDescriptor.GetProperties(this._Component);
			PropertyDescriptor chartTypeProperty = propDescriptorCollection.Find("ChartType", false);
			ChartType changedChartType = (ChartType)chartTypeProperty.GetValue(this._Component);
			// The old and new values are the same ChartType; the call exists to notify
			// change-service listeners that the component was modified.
			oChangeService.OnComponentChanged(this._Component, chartTypeProperty, changedChartType, changedChartType);
		}

		private void SetSelectTab()
		{
			this.chartWizardPane1.SelectedTab = this.curr_tab;
		}

		public void UpdateStatus()
		{
			// Reading the pane's tab keeps curr_tab in step even when the pane's tab was changed
			// without Back or Next.
			this.curr_tab = this.chartWizardPane1.SelectedTab;
			this.button3.Enabled = this.curr_tab > 0;
			this.button2.Enabled = this.curr_tab < this.maxi_tab;
			this.lblDialogTitle.Text = this.Text = string.Format(SR.GetString("Wizard_Title_Text"),
					curr_tab + 1, maxi_tab + 1, this.chartWizardPane1.SelectedTabTitle);
		}

		private void Form1_Load(object sender, System.EventArgs e)
		{
			// Reassigning through the property pushes the component and its site into the pane.
			// ShowDialog(component) also does this on every showing. The guard keeps the setter from
			// dereferencing null.
			if (this._Component != null)
				this.Component = this._Component;

			this.SetSelectTab();
			UpdateStatus();
			this.chartWizardPane1.WizardForm = this;
			// The theme images come from the bitmap in pictureBox4.
			this.themeSkin = new ThemeSkin((Bitmap)this.pictureBox4.Image);

			this.pnlTitle.PE.FillStopColor = Color.FromArgb(10, 62, 152);
			this.pnlTitle.PE.Fill = Color.FromArgb(88, 134, 213);
			this.pnlTitle.PE.FillOpacity = 255;
			this.pnlTitle.PE.FillStopOpacity = 255;
			this.pnlTitle.PE.FillGradientStyle = GradientStyle.BackwardDiagonal;
			this.pnlTitle.PE.ElementType = PaintElementType.Gradient;
			// The first theme is element 10, but curr_theme is still 0, so the first double-click
			// shows element 1.
			this.SetTheme(this.themeSkin.Elements[10].Image);
		}

		private void SetTheme(Image themeImage)
		{
			this.pnlTitle.PE.StrokeWidth = 1;
			this.pnlTitle.PE.Stroke = Color.Black;
			this.pnlTitle.PE.ImageFitStyle = ImageFitStyle.Stretch;
			this.pnlTitle.PE.FillImage = themeImage;
			this.pnlTitle.PE.ElementType = PaintElementType.Image;
			// ListBoxPE gets its own element built from the image, so its fit and stroke width can
			// differ from the title's element.
			this.chartWizardPane1.ListBoxPE = new Infragistics.UltraChart.Resources.Appearance.PaintElement(this.pnlTitle.PE.FillImage);
			this.chartWizardPane1.ListBoxPE.ImageFitStyle = ImageFitStyle.Stretch;
			this.chartWizardPane1.ListBoxPE.StrokeWidth = 0;
			// These four targets share the same PaintElement instance as the title panel, so any
			// later change to pnlTitle.PE affects all of them.
			this.roundRectGroupBox1.PE = 
				this.chartWizardPane1.TabOverPE =
				this.chartWizardPane1.TabNormalPE = 
				this.chartWizardPane1.TextPropBarPE = this.pnlTitle.PE;
		}

		private void panel2_DoubleClick(object sender, EventArgs e)
		{
			// At 14 the counter rises to 15, which is past maxi_theme, and resets to 0, giving
			// themes 0 through 14.
			this.curr_theme++;
			if(this.curr_theme > this.maxi_theme)
			{
				this.curr_theme = 0;
			}

			this.SetTheme(this.themeSkin.Elements[this.curr_theme].Image);
			// Passing true also repaints the child controls, so every control that shares the
			// element redraws.
			this.Invalidate(true);
		}

	}
}
