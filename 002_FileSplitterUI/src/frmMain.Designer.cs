using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FileSplitter;
using Splitter = FileSplitter.Splitter;
using Microsoft.Win32;

namespace FileSplitterUI
{
	public class frmMain : Form
	{
		public delegate void SetChecked(RadioButton rdb, bool isChecked);
		
		public delegate void SetControlText(Control ctrl, string text);
		
		public delegate void SetEnabled(Control ctrl, bool enabled);
		
		public delegate void SetProgressBarValue(ProgressBar prgBar, int prg);
		
		public delegate void SetVisible(ProgressBar prgBar, bool visible);
		
		private IContainer components;
		
		private Label lblStatus;
		
		private Button btnGo;
		
		private TextBox txtFolderPath;
		
		private Label lblFolder;
		
		private Button btnSaveTo;
		
		private ProgressBar prgbProgress;
		
		private Panel pnlActions;
		
		private RadioButton rdbMerge;
		
		private RadioButton rdbSplit;
		
		private Button btnBrowse;
		
		private TextBox txtFileName;
		
		private GroupBox grpbxMain;
		
		private Panel pnlSizers;
		
		private RadioButton rdbKiloBytes;
		
		private RadioButton rdbBytes;
		
		private RadioButton rdbMegaBytes;
		
		private RadioButton rdbFree;
		
		private RadioButton rdbCD;
		
		private RadioButton rdbFDD;
		
		private GroupBox grpCache;
		
		private RadioButton rdbDefault;
		
		private RadioButton rdbSeven;
		
		private RadioButton rdbTwo;
		
		private RadioButton rdbOne;
		
		private Label lblFileName;
		
		private OpenFileDialog dlgOpen;
		
		private FolderBrowserDialog dlgSaveTo;
		
		private NumericUpDown nmSize;
		
		private Label label1;
		
		internal Panel Panel1;
		
		internal PictureBox PictureBox3;
		
		internal PictureBox PictureBox1;
		
		internal PictureBox PictureBox2;
		
		private WebBrowser webBrowser1;
		
		private uint SizeLimit;

		private uint CacheSize;

		private Splitter fs;

		private Merger fm;
		
		public frmMain()
		{
                InitializeComponent();
		}
		
		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}
		
		private void InitializeComponent()
		{
			ComponentResourceManager resources = new ComponentResourceManager(typeof(frmMain));
			this.lblStatus = new Label();
			this.btnGo = new Button();
			this.txtFolderPath = new TextBox();
			this.lblFolder = new Label();
			this.btnSaveTo = new Button();
			this.prgbProgress = new ProgressBar();
			this.pnlActions = new Panel();
			this.rdbMerge = new RadioButton();
			this.rdbSplit = new RadioButton();
			this.btnBrowse = new Button();
			this.txtFileName = new TextBox();
			this.grpbxMain = new GroupBox();
			this.Panel1 = new Panel();
			this.PictureBox3 = new PictureBox();
			this.PictureBox1 = new PictureBox();
			this.PictureBox2 = new PictureBox();
			this.label1 = new Label();
			this.nmSize = new NumericUpDown();
			this.pnlSizers = new Panel();
			this.rdbKiloBytes = new RadioButton();
			this.rdbBytes = new RadioButton();
			this.rdbMegaBytes = new RadioButton();
			this.rdbFree = new RadioButton();
			this.rdbCD = new RadioButton();
			this.rdbFDD = new RadioButton();
			this.grpCache = new GroupBox();
			this.rdbDefault = new RadioButton();
			this.rdbSeven = new RadioButton();
			this.rdbTwo = new RadioButton();
			this.rdbOne = new RadioButton();
			this.lblFileName = new Label();
			this.dlgOpen = new OpenFileDialog();
			this.dlgSaveTo = new FolderBrowserDialog();
			this.webBrowser1 = new WebBrowser();
			this.pnlActions.SuspendLayout();
			this.grpbxMain.SuspendLayout();
			this.Panel1.SuspendLayout();
			((ISupportInitialize)this.PictureBox3).BeginInit();
			((ISupportInitialize)this.PictureBox1).BeginInit();
			((ISupportInitialize)this.PictureBox2).BeginInit();
			((ISupportInitialize)this.nmSize).BeginInit();
			this.pnlSizers.SuspendLayout();
			this.grpCache.SuspendLayout();
			base.SuspendLayout();
			this.lblStatus.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.lblStatus.ImageAlign = ContentAlignment.MiddleLeft;
			this.lblStatus.Location = new System.Drawing.Point(12, 245);
			this.lblStatus.Name = "lblStatus";
			this.lblStatus.Size = new System.Drawing.Size(378, 24);
			this.lblStatus.TabIndex = 39;
			this.lblStatus.TextAlign = ContentAlignment.MiddleLeft;
			this.btnGo.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.btnGo.Image = Properties.Resources.split;
			this.btnGo.Location = new System.Drawing.Point(502, 219);
			this.btnGo.Name = "btnGo";
			this.btnGo.Size = new System.Drawing.Size(87, 23);
			this.btnGo.TabIndex = 38;
			this.btnGo.Click += this.btnGo_Click;
			this.txtFolderPath.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.txtFolderPath.Location = new System.Drawing.Point(96, 66);
			this.txtFolderPath.Name = "txtFolderPath";
			this.txtFolderPath.Size = new System.Drawing.Size(260, 22);
			this.txtFolderPath.TabIndex = 33;
			this.lblFolder.Font = new System.Drawing.Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.lblFolder.Location = new System.Drawing.Point(8, 60);
			this.lblFolder.Name = "lblFolder";
			this.lblFolder.Size = new System.Drawing.Size(80, 23);
			this.lblFolder.TabIndex = 37;
			this.lblFolder.Text = "Destination";
			this.lblFolder.TextAlign = ContentAlignment.MiddleRight;
			this.btnSaveTo.Image = Properties.Resources.save_as;
			this.btnSaveTo.Location = new System.Drawing.Point(365, 63);
			this.btnSaveTo.Name = "btnSaveTo";
			this.btnSaveTo.Size = new System.Drawing.Size(87, 28);
			this.btnSaveTo.TabIndex = 34;
			this.btnSaveTo.Click += this.btnSaveTo_Click;
			this.prgbProgress.Enabled = false;
			this.prgbProgress.Location = new System.Drawing.Point(12, 218);
			this.prgbProgress.Name = "prgbProgress";
			this.prgbProgress.Size = new System.Drawing.Size(378, 24);
			this.prgbProgress.TabIndex = 36;
			this.prgbProgress.Visible = false;
			this.pnlActions.Controls.Add(this.rdbMerge);
			this.pnlActions.Controls.Add(this.rdbSplit);
			this.pnlActions.Location = new System.Drawing.Point(474, 173);
			this.pnlActions.Name = "pnlActions";
			this.pnlActions.Size = new System.Drawing.Size(136, 39);
			this.pnlActions.TabIndex = 40;
			this.rdbMerge.Location = new System.Drawing.Point(78, 8);
			this.rdbMerge.Name = "rdbMerge";
			this.rdbMerge.Size = new System.Drawing.Size(60, 24);
			this.rdbMerge.TabIndex = 18;
			this.rdbMerge.Text = "Merge";
			this.rdbMerge.CheckedChanged += this.rdbSplit_CheckedChanged;
			this.rdbSplit.Checked = true;
			this.rdbSplit.Location = new System.Drawing.Point(12, 8);
			this.rdbSplit.Name = "rdbSplit";
			this.rdbSplit.Size = new System.Drawing.Size(60, 24);
			this.rdbSplit.TabIndex = 17;
			this.rdbSplit.TabStop = true;
			this.rdbSplit.Text = "Split";
			this.rdbSplit.CheckedChanged += this.rdbSplit_CheckedChanged;
			this.btnBrowse.Image = (Image)resources.GetObject("btnBrowse.Image");
			this.btnBrowse.Location = new System.Drawing.Point(365, 20);
			this.btnBrowse.Name = "btnBrowse";
			this.btnBrowse.Size = new System.Drawing.Size(87, 28);
			this.btnBrowse.TabIndex = 32;
			this.btnBrowse.Click += this.btnBrowse_Click;
			this.txtFileName.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f, FontStyle.Regular, GraphicsUnit.Point, 0);
			this.txtFileName.Location = new System.Drawing.Point(96, 23);
			this.txtFileName.Name = "txtFileName";
			this.txtFileName.Size = new System.Drawing.Size(260, 22);
			this.txtFileName.TabIndex = 31;
			this.grpbxMain.Controls.Add(this.Panel1);
			this.grpbxMain.Controls.Add(this.label1);
			this.grpbxMain.Controls.Add(this.nmSize);
			this.grpbxMain.Controls.Add(this.pnlSizers);
			this.grpbxMain.Controls.Add(this.rdbFree);
			this.grpbxMain.Controls.Add(this.rdbCD);
			this.grpbxMain.Controls.Add(this.rdbFDD);
			this.grpbxMain.FlatStyle = FlatStyle.Flat;
			this.grpbxMain.Location = new System.Drawing.Point(12, 96);
			this.grpbxMain.Name = "grpbxMain";
			this.grpbxMain.Size = new System.Drawing.Size(440, 116);
			this.grpbxMain.TabIndex = 35;
			this.grpbxMain.TabStop = false;
			this.Panel1.Controls.Add(this.PictureBox3);
			this.Panel1.Controls.Add(this.PictureBox1);
			this.Panel1.Controls.Add(this.PictureBox2);
			this.Panel1.Location = new System.Drawing.Point(337, 12);
			this.Panel1.Name = "Panel1";
			this.Panel1.Size = new System.Drawing.Size(97, 44);
			this.Panel1.TabIndex = 12;
			this.PictureBox3.BackgroundImage = Properties.Resources.win_xp_compatible;
			this.PictureBox3.BackgroundImageLayout = ImageLayout.Stretch;
			this.PictureBox3.Location = new System.Drawing.Point(62, 0);
			this.PictureBox3.Name = "PictureBox3";
			this.PictureBox3.Size = new System.Drawing.Size(34, 44);
			this.PictureBox3.TabIndex = 2;
			this.PictureBox3.TabStop = false;
			this.PictureBox1.BackgroundImage = Properties.Resources.win_7_compatible;
			this.PictureBox1.BackgroundImageLayout = ImageLayout.Stretch;
			this.PictureBox1.Location = new System.Drawing.Point(1, 0);
			this.PictureBox1.Name = "PictureBox1";
			this.PictureBox1.Size = new System.Drawing.Size(30, 44);
			this.PictureBox1.TabIndex = 0;
			this.PictureBox1.TabStop = false;
			this.PictureBox2.BackgroundImage = Properties.Resources.win_vista_compatible;
			this.PictureBox2.BackgroundImageLayout = ImageLayout.Stretch;
			this.PictureBox2.Location = new System.Drawing.Point(31, 0);
			this.PictureBox2.Name = "PictureBox2";
			this.PictureBox2.Size = new System.Drawing.Size(31, 44);
			this.PictureBox2.TabIndex = 1;
			this.PictureBox2.TabStop = false;
			this.label1.AutoSize = true;
			this.label1.BackColor = Color.WhiteSmoke;
			this.label1.BorderStyle = BorderStyle.Fixed3D;
			this.label1.Font = new System.Drawing.Font("Arial", 11.25f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.label1.Location = new System.Drawing.Point(15, 8);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(95, 20);
			this.label1.TabIndex = 11;
			this.label1.Text = "Size to Split";
			this.nmSize.Location = new System.Drawing.Point(105, 87);
			this.nmSize.Maximum = new decimal(new int[] { 500, 0, 0, 0 });
			this.nmSize.Minimum = new decimal(new int[] { 2, 0, 0, 0 });
			this.nmSize.Name = "nmSize";
			this.nmSize.Size = new System.Drawing.Size(57, 20);
			this.nmSize.TabIndex = 10;
			this.nmSize.Value = new decimal(new int[] { 2, 0, 0, 0 });
			this.nmSize.Visible = false;
			this.nmSize.ValueChanged += this.setMaxSize;
			this.pnlSizers.Controls.Add(this.rdbKiloBytes);
			this.pnlSizers.Controls.Add(this.rdbBytes);
			this.pnlSizers.Controls.Add(this.rdbMegaBytes);
			this.pnlSizers.Location = new System.Drawing.Point(193, 79);
			this.pnlSizers.Name = "pnlSizers";
			this.pnlSizers.Size = new System.Drawing.Size(224, 34);
			this.pnlSizers.TabIndex = 9;
			this.pnlSizers.Visible = false;
			this.rdbKiloBytes.Location = new System.Drawing.Point(64, 8);
			this.rdbKiloBytes.Name = "rdbKiloBytes";
			this.rdbKiloBytes.Size = new System.Drawing.Size(72, 24);
			this.rdbKiloBytes.TabIndex = 1;
			this.rdbKiloBytes.Text = "KiloBytes";
			this.rdbKiloBytes.CheckedChanged += this.setMaxSize;
			this.rdbBytes.Checked = true;
			this.rdbBytes.Location = new System.Drawing.Point(6, 8);
			this.rdbBytes.Name = "rdbBytes";
			this.rdbBytes.Size = new System.Drawing.Size(52, 24);
			this.rdbBytes.TabIndex = 0;
			this.rdbBytes.TabStop = true;
			this.rdbBytes.Text = "Bytes";
			this.rdbBytes.CheckedChanged += this.setMaxSize;
			this.rdbMegaBytes.Location = new System.Drawing.Point(140, 8);
			this.rdbMegaBytes.Name = "rdbMegaBytes";
			this.rdbMegaBytes.Size = new System.Drawing.Size(80, 24);
			this.rdbMegaBytes.TabIndex = 2;
			this.rdbMegaBytes.Text = "MegaBytes";
			this.rdbMegaBytes.CheckedChanged += this.setMaxSize;
			this.rdbFree.Location = new System.Drawing.Point(14, 89);
			this.rdbFree.Name = "rdbFree";
			this.rdbFree.Size = new System.Drawing.Size(72, 16);
			this.rdbFree.TabIndex = 7;
			this.rdbFree.Text = "Free Size";
			this.rdbFree.CheckedChanged += this.setMaxSize;
			this.rdbCD.Location = new System.Drawing.Point(14, 63);
			this.rdbCD.Name = "rdbCD";
			this.rdbCD.Size = new System.Drawing.Size(56, 16);
			this.rdbCD.TabIndex = 6;
			this.rdbCD.Text = "CD-R";
			this.rdbCD.CheckedChanged += this.setMaxSize;
			this.rdbFDD.Checked = true;
			this.rdbFDD.Location = new System.Drawing.Point(14, 35);
			this.rdbFDD.Name = "rdbFDD";
			this.rdbFDD.Size = new System.Drawing.Size(104, 16);
			this.rdbFDD.TabIndex = 5;
			this.rdbFDD.TabStop = true;
			this.rdbFDD.Text = "Floppy Disk 3½";
			this.rdbFDD.CheckedChanged += this.setMaxSize;
			this.grpCache.Controls.Add(this.rdbDefault);
			this.grpCache.Controls.Add(this.rdbSeven);
			this.grpCache.Controls.Add(this.rdbTwo);
			this.grpCache.Controls.Add(this.rdbOne);
			this.grpCache.Location = new System.Drawing.Point(474, 20);
			this.grpCache.Name = "grpCache";
			this.grpCache.Size = new System.Drawing.Size(136, 141);
			this.grpCache.TabIndex = 41;
			this.grpCache.TabStop = false;
			this.grpCache.Text = "UsedCache";
			this.rdbDefault.Location = new System.Drawing.Point(7, 106);
			this.rdbDefault.Name = "rdbDefault";
			this.rdbDefault.Size = new System.Drawing.Size(123, 33);
			this.rdbDefault.TabIndex = 22;
			this.rdbDefault.Text = "Default Size (4MB)";
			this.rdbDefault.CheckedChanged += this.setCacheSize;
			this.rdbSeven.Location = new System.Drawing.Point(7, 83);
			this.rdbSeven.Name = "rdbSeven";
			this.rdbSeven.Size = new System.Drawing.Size(60, 24);
			this.rdbSeven.TabIndex = 21;
			this.rdbSeven.Text = "7 MB";
			this.rdbSeven.CheckedChanged += this.setCacheSize;
			this.rdbTwo.Location = new System.Drawing.Point(7, 54);
			this.rdbTwo.Name = "rdbTwo";
			this.rdbTwo.Size = new System.Drawing.Size(60, 24);
			this.rdbTwo.TabIndex = 20;
			this.rdbTwo.Text = "2 MB";
			this.rdbTwo.CheckedChanged += this.setCacheSize;
			this.rdbOne.Checked = true;
			this.rdbOne.Location = new System.Drawing.Point(7, 23);
			this.rdbOne.Name = "rdbOne";
			this.rdbOne.Size = new System.Drawing.Size(60, 24);
			this.rdbOne.TabIndex = 19;
			this.rdbOne.TabStop = true;
			this.rdbOne.Text = "1 MB";
			this.rdbOne.CheckedChanged += this.setCacheSize;
			this.lblFileName.Font = new System.Drawing.Font("Arial", 9.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
			this.lblFileName.Location = new System.Drawing.Point(9, 23);
			this.lblFileName.Name = "lblFileName";
			this.lblFileName.Size = new System.Drawing.Size(81, 23);
			this.lblFileName.TabIndex = 30;
			this.lblFileName.Text = "Source File";
			this.lblFileName.TextAlign = ContentAlignment.MiddleRight;
			this.dlgOpen.Filter = "Tous les fichiers|*.*";
			this.dlgOpen.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments);
			this.dlgOpen.Title = "Selectionner le fichier à fractionner";
			this.dlgSaveTo.Description = "Selectionner le Dossier de destination";
			this.webBrowser1.Location = new System.Drawing.Point(423, 239);
			this.webBrowser1.MinimumSize = new Size(20, 20);
			this.webBrowser1.Name = "webBrowser1";
			this.webBrowser1.Size = new System.Drawing.Size(29, 30);
			this.webBrowser1.TabIndex = 13;
			this.webBrowser1.Url = new Uri("http://www.software-vendor.example/oursoftware/product/controls/demo.html", UriKind.Absolute);
			this.webBrowser1.Visible = false;
			base.AutoScaleDimensions = new SizeF(6f, 13f);
			base.AutoScaleMode = AutoScaleMode.Font;
			this.BackColor = Color.White;
			base.ClientSize = new System.Drawing.Size(622, 278);
			base.Controls.Add(this.webBrowser1);
			base.Controls.Add(this.lblStatus);
			base.Controls.Add(this.btnGo);
			base.Controls.Add(this.txtFolderPath);
			base.Controls.Add(this.lblFolder);
			base.Controls.Add(this.btnSaveTo);
			base.Controls.Add(this.prgbProgress);
			base.Controls.Add(this.pnlActions);
			base.Controls.Add(this.btnBrowse);
			base.Controls.Add(this.txtFileName);
			base.Controls.Add(this.grpbxMain);
			base.Controls.Add(this.grpCache);
			base.Controls.Add(this.lblFileName);
			base.DoubleBuffered = true;
			base.FormBorderStyle = FormBorderStyle.FixedSingle;
			base.Icon = (Icon)resources.GetObject("$this.Icon");
			base.MaximizeBox = false;
			base.Name = "frmMain";
			base.SizeGripStyle = SizeGripStyle.Hide;
			base.StartPosition = FormStartPosition.CenterScreen;
			this.Text = "Quarevex Swing";
			base.FormClosing += this.frmMain_FormClosing;
			base.Load += this.frmMain_Load;
			this.pnlActions.ResumeLayout(false);
			this.grpbxMain.ResumeLayout(false);
            this.grpbxMain.PerformLayout();
            this.Panel1.ResumeLayout(false);
			((ISupportInitialize)this.PictureBox3).EndInit();
			((ISupportInitialize)this.PictureBox1).EndInit();
			((ISupportInitialize)this.PictureBox2).EndInit();
			((ISupportInitialize)this.nmSize).EndInit();
			this.pnlSizers.ResumeLayout(false);
			this.grpCache.ResumeLayout(false);
			base.ResumeLayout(false);
			base.PerformLayout();
		}
		
		private void btnBrowse_Click(object sender, EventArgs e)
		{
			if (this.dlgOpen.ShowDialog() == DialogResult.OK)
			{
				this.setControlText(this.txtFileName, this.dlgOpen.FileName);
				this.setControlText(this, "The File Splitter - [" + this.FileName(this.dlgOpen.FileName) + "]");
			}
		}
		
		private void btnSaveTo_Click(object sender, EventArgs e)
		{
			if (this.dlgSaveTo.ShowDialog() == DialogResult.OK)
			{
				this.txtFolderPath.Text = this.dlgSaveTo.SelectedPath;
			}
		}
		
		private void rdbSplit_CheckedChanged(object sender, EventArgs e)
		{
			this.lblFileName.Enabled = this.rdbSplit.Checked;
			this.txtFileName.Enabled = this.rdbSplit.Checked;
			this.btnBrowse.Enabled = this.rdbSplit.Checked;
			this.grpbxMain.Enabled = this.rdbSplit.Checked;
			this.grpCache.Enabled = this.rdbSplit.Checked;
			if (this.rdbSplit.Checked)
			{
				this.btnGo.Image = Properties.Resources.split;
				this.btnSaveTo.Image = Properties.Resources.save_as;
				return;
			}
			this.rdbDefault.Checked = true;
			this.btnSaveTo.Image = Properties.Resources.browse;
			this.btnGo.Image = Properties.Resources.merge;
		}
		
		private void frmMain_FormClosing(object sender, FormClosingEventArgs e)
		{
			if (this.fs != null)
			{
				this.fs.AbortSplit();
			}
			if (this.fm != null)
			{
				this.fm.AbortMerge();
			}
			if (e.CloseReason != CloseReason.ApplicationExitCall)
			{
				Application.Exit();
			}
		}

		private void btnGo_Click(object sender, EventArgs e)
		{
			if (this.rdbSplit.Checked)
			{
				if (this.txtFileName.Text.Length == 0 || this.txtFolderPath.Text.Length == 0)
				{
					return;
				}
				this.setMaxSize(sender, e);
				if (this.SizeLimit < 102400u && DialogResult.Cancel == MessageBox.Show("part file max size is TOO SMALL! beware!\nUnfinite :) number of files expected!", "Attention!", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation))
				{
					return;
				}
				this.DisableControls(true);
				this.setProgressBarValue(this.prgbProgress, 0);
				this.setCacheSize(sender, e);
				this.setMaxSize(sender, e);
				this.setVisible(this.prgbProgress, true);
				this.fs = new Splitter(this.txtFileName.Text, this.txtFolderPath.Text, this.CacheSize, this.SizeLimit);
				this.fs.SplitDone += this.fs_SplitDone;
				this.fs.partialSplitDone += this.fs_partialSplitDone;
				this.fs.SplitError += this.fs_SplitError;
				this.fs.BeginSplit();
				return;
			}
			else
			{
				if (this.txtFolderPath.Text.Length == 0)
				{
					return;
				}
				this.DisableControls(true);
				this.setProgressBarValue(this.prgbProgress, 0);
				this.CacheSize = 7340032u;
				this.setVisible(this.prgbProgress, true);
				this.fm = new Merger(this.txtFolderPath.Text, this.CacheSize);
				this.fm.MergeDone += this.fm_MergeDone;
				this.fm.partialMergeDone += this.fm_partialMergeDone;
				this.fm.MergeError += this.fm_MergeError;
				this.fm.BeginMerge();
				return;
			}
		}
		
		private string FileName(string strString)
		{
			return System.IO.Path.GetFileName(strString);
		}
		
		private void DisableControls(bool bdisable)
		{
			foreach (Control ctrl in base.Controls)
			{
				this.setEnabled(ctrl, !bdisable);
			}
		}
		
		private void setCacheSize(object sender, EventArgs e)
		{
			if (this.rdbOne.Checked)
			{
				this.CacheSize = 1048576u;
				return;
			}
			if (this.rdbTwo.Checked)
			{
				this.CacheSize = 2097152u;
				return;
			}
			if (this.rdbSeven.Checked)
			{
				this.CacheSize = 7340032u;
				return;
			}
			if (this.rdbDefault.Checked)
			{
				this.CacheSize = 4194304u;
			}
		}
		
		private void setMaxSize(object sender, EventArgs e)
		{
			this.nmSize.Visible = this.rdbFree.Checked;
			this.pnlSizers.Visible = this.rdbFree.Checked;
			if (this.rdbCD.Checked)
			{
				this.SizeLimit = 681574400u;
				return;
			}
			if (this.rdbFDD.Checked)
			{
				this.SizeLimit = 1048576u;
				return;
			}
			if (this.rdbFree.Checked)
			{
				uint multiplier = 1u;
				if (this.rdbKiloBytes.Checked)
				{
					multiplier = 1024u;
				}
				if (this.rdbMegaBytes.Checked)
				{
					multiplier = 1048576u;
				}
				if (this.rdbBytes.Checked)
				{
					multiplier = 1u;
				}
				this.SizeLimit = (uint)this.nmSize.Value * multiplier;
			}
		}
		
		private void fm_MergeError(object sender, EventArgs e)
		{
			MessageBox.Show(((Merger)sender).MergeErrorMessage, "Error !!!", MessageBoxButtons.OK, MessageBoxIcon.Hand);
			this.DisableControls(false);
			this.setControlText(this.lblStatus, string.Empty);
		}
		
		private void fs_SplitError(object sender, EventArgs e)
		{
			MessageBox.Show(((Splitter)sender).SplitErrorMessage, "Error !!!", MessageBoxButtons.OK, MessageBoxIcon.Hand);
			this.DisableControls(false);
			this.setControlText(this.lblStatus, string.Empty);
		}
		
		private void fm_partialMergeDone(object sender, EventArgs e)
		{
			this.setProgressBarValue(this.prgbProgress, ((Merger)sender).Progress);
			this.setControlText(this, "Quarevex Swing - Merged at " + ((Merger)sender).Speed.ToString() + " MB/s");
			this.setControlText(this.lblStatus, ((Merger)sender).TotalBytesWritten.ToString() + " from " + ((Merger)sender).FileSize.ToString());
		}
		
		private void fs_partialSplitDone(object sender, EventArgs e)
		{
			this.setProgressBarValue(this.prgbProgress, ((Splitter)sender).Progress);
			this.setControlText(this, "Quarevex Swing - Split at " + ((Splitter)sender).Speed.ToString() + " MB/s using Cache of " + ((Splitter)sender).CacheSize.ToString() + " bytes.");
			this.setControlText(this.lblStatus, ((Splitter)sender).TotalBytesWritten.ToString() + " from " + ((Splitter)sender).FileSize.ToString());
		}
		
		private void fm_MergeDone(object sender, EventArgs e)
		{
			this.DisableControls(false);
			this.setVisible(this.prgbProgress, false);
			MessageBox.Show("Done Merging " + ((Merger)sender).FileSize.ToString() + " bytes of data\n@The speed of " + ((Merger)sender).Speed.ToString() + " MB/s");
			this.setChecked(this.rdbSplit, true);
			this.fm = null;
			this.setControlText(this.lblStatus, string.Empty);
			this.txtFileName.Text = "";
			this.txtFolderPath.Text = "";
			this.prgbProgress.Value = 0;
		}
		
		private void fs_SplitDone(object sender, EventArgs e)
		{
			this.setVisible(this.prgbProgress, false);
			this.DisableControls(false);
			MessageBox.Show("Done Splitting " + ((Splitter)sender).TotalBytesWritten.ToString() + " bytes of data\n@The speed of " + ((Splitter)sender).Speed.ToString() + " Mb/s");
			this.setChecked(this.rdbSplit, true);
			this.fs = null;
			this.setControlText(this.lblStatus, string.Empty);
			this.txtFileName.Text = "";
			this.txtFolderPath.Text = "";
			this.prgbProgress.Value = 0;
		}
		
		private void setChecked(RadioButton rdb, bool isChecked)
		{
			if (rdb.InvokeRequired)
			{
				rdb.BeginInvoke(new SetChecked(this.setChecked), rdb, isChecked);
				return;
			}
			rdb.Checked = isChecked;
		}
		
		private void setEnabled(Control ctrl, bool enabled)
		{
			if (ctrl.InvokeRequired)
			{
				ctrl.BeginInvoke(new SetEnabled(this.setEnabled), ctrl, enabled);
				return;
			}
			ctrl.Enabled = enabled;
		}
		
		private void setControlText(Control ctrl, string text)
		{
			if (ctrl.InvokeRequired)
			{
				ctrl.BeginInvoke(new SetControlText(this.setControlText), ctrl, text);
				return;
			}
			ctrl.Text = text;
		}
		
		private void setVisible(ProgressBar prgBar, bool visible)
		{
			if (prgBar.InvokeRequired)
			{
				prgBar.BeginInvoke(new SetVisible(this.setVisible), prgBar, visible);
				return;
			}
			prgBar.Visible = visible;
		}
		
		private void setProgressBarValue(ProgressBar prgBar, int prg)
		{
			if (prgBar.InvokeRequired)
			{
				prgBar.BeginInvoke(new SetProgressBarValue(this.setProgressBarValue), prgBar, prg);
				return;
			}
			prgBar.Value = prg;
		}

        private void frmMain_Load(object sender, EventArgs e) 
        {
            this.rdbDefault.Checked = true;
			int hitval = 0;
			RegistryKey regKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\DsplitM\\EWD\\Swing", RegistryKeyPermissionCheck.Default);
			string registration = (string)regKey.GetValue("Registration");
			if (registration != "No" && registration != "Yes")
			{
				regKey.SetValue("Registration", "No", RegistryValueKind.String);
				regKey.SetValue("Hitval", "0", RegistryValueKind.String);
				hitval = 0;
			}
			RegistryKey regKey1 = Registry.CurrentUser.OpenSubKey("SOFTWARE\\DsplitM\\EWD\\Swing", RegistryKeyPermissionCheck.Default);
			hitval = System.Convert.ToInt32(regKey1.GetValue("Hitval"));
			if ((string)regKey.GetValue("Registration", "") != "Yes")
			{
				if (hitval >= 30)
				{
					MessageBox.Show("You have ended using your 30 Free Evaluation Uses.", "Quarevex Swing");
					MessageBox.Show("If you like Quarevex Swing, grab your copy, contact helpdesk@software-vendor.example  ", "Quarevex Swing");
					Application.Exit();
					return;
				}
				hitval = hitval + 1;
				RegistryKey regKey2 = Registry.CurrentUser.OpenSubKey("SOFTWARE\\DsplitM\\EWD\\Swing", RegistryKeyPermissionCheck.ReadWriteSubTree);
				regKey2.SetValue("Hitval", hitval.ToString(), RegistryValueKind.String);
				MessageBox.Show("You have used " + hitval.ToString() + " out of your 30 free evaluation Uses.", "Quarevex Swing");
			}
		}
	}
}
