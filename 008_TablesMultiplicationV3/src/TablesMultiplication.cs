/*
 * Shows the multiplication tables 1 to 10 in a WinForms window, one tab per table, and can read
 * the selected table aloud through a speech synthesizer. InitializeComponent builds the tab pages
 * and their read-only RichTextBox rows. The property setters it triggers attach the event
 * handlers. Each time a tab header is painted, TabControl1_DrawItem draws the header label and
 * recolors the operators and digits of the rows on that tab. Button1_Click maps the selected tab
 * index to one of the ten French text constants and queues it on the shared synthesizer, which
 * Button2_Click cancels. The constructor must create the synthesizer before any button click can
 * reach it.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace TablesMultiplicationV3
{
    /// <summary>
    /// Designer-built form holding a ten-page TabControl of table rows, a speak button, a stop
    /// button and a clickable picture. Control references live in private backing fields behind
    /// internal virtual properties. The setters of TabControl1, Button1, Button2 and PictureBox1
    /// move their event subscriptions whenever the control instance is replaced. All other control
    /// properties only store the value.
    /// </summary>
    [DesignerGenerated()]
    public class TablesMultiplication : Form
    {
        /// <summary>
        /// Builds the form in three steps whose order matters. The Load handler is attached first,
        /// so the window is placed at load time. The synthesizer is created next, so Button1_Click
        /// and Button2_Click never meet a null speaker. InitializeComponent runs last and, through
        /// the property setters, hooks the DrawItem and Click handlers.
        /// </summary>
        public TablesMultiplication()
        {
            // Load fires later, when the form is first shown, so TablesMultiplication_Load sees
            // the final Height that InitializeComponent set through ClientSize.
            Load += new EventHandler(TablesMultiplication_Load);
            // This single synthesizer instance is shared by the speak and stop buttons. Stop can
            // only cancel prompts queued on this same object.
            speaker = new Microsoft.Speech.Synthesis.SpeechSynthesizer();
            // Each control assignment here goes through its property setter, which is where the
            // DrawItem and Click handlers get subscribed. Replacing this call with direct field
            // writes would leave the tabs unpainted by the custom handler and the buttons inert.
            InitializeComponent();
        }

        /// <summary>
        /// Releases the designer component container when disposing is true, then always hands
        /// control to Form.Dispose. The synthesizer field is not touched here.
        /// </summary>
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The try/finally makes base.Dispose run even if disposing the container throws, so
            // the window handle and child controls are still released.
            try
            {
                // components can be null when the designer added no container-owned components.
                // The disposing flag keeps the container untouched when this runs from a
                // finalizer.
                if (disposing && components != null)
                {
                    // Disposes every component registered in the container.
                    components.Dispose();
                }
            }
            finally
            {
                // Runs on both paths, disposing the form's own resources and its child controls.
                base.Dispose(disposing);
            }
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(TablesMultiplication));
            this.TabControl1 = new TabControl();
            this.TabPage1 = new TabPage();
            this.RichTextBox41 = new RichTextBox();
            this.RichTextBox10 = new RichTextBox();
            this.RichTextBox9 = new RichTextBox();
            this.RichTextBox8 = new RichTextBox();
            this.RichTextBox7 = new RichTextBox();
            this.RichTextBox6 = new RichTextBox();
            this.RichTextBox5 = new RichTextBox();
            this.RichTextBox4 = new RichTextBox();
            this.RichTextBox3 = new RichTextBox();
            this.RichTextBox2 = new RichTextBox();
            this.RichTextBox1 = new RichTextBox();
            this.TabPage2 = new TabPage();
            this.RichTextBox42 = new RichTextBox();
            this.RichTextBox11 = new RichTextBox();
            this.RichTextBox12 = new RichTextBox();
            this.RichTextBox13 = new RichTextBox();
            this.RichTextBox14 = new RichTextBox();
            this.RichTextBox15 = new RichTextBox();
            this.RichTextBox16 = new RichTextBox();
            this.RichTextBox17 = new RichTextBox();
            this.RichTextBox18 = new RichTextBox();
            this.RichTextBox19 = new RichTextBox();
            this.RichTextBox20 = new RichTextBox();
            this.TabPage3 = new TabPage();
            this.RichTextBox43 = new RichTextBox();
            this.RichTextBox21 = new RichTextBox();
            this.RichTextBox22 = new RichTextBox();
            this.RichTextBox23 = new RichTextBox();
            this.RichTextBox24 = new RichTextBox();
            this.RichTextBox25 = new RichTextBox();
            this.RichTextBox26 = new RichTextBox();
            this.RichTextBox27 = new RichTextBox();
            this.RichTextBox28 = new RichTextBox();
            this.RichTextBox29 = new RichTextBox();
            this.RichTextBox30 = new RichTextBox();
            this.TabPage4 = new TabPage();
            this.RichTextBox44 = new RichTextBox();
            this.RichTextBox31 = new RichTextBox();
            this.RichTextBox32 = new RichTextBox();
            this.RichTextBox33 = new RichTextBox();
            this.RichTextBox34 = new RichTextBox();
            this.RichTextBox35 = new RichTextBox();
            this.RichTextBox36 = new RichTextBox();
            this.RichTextBox37 = new RichTextBox();
            this.RichTextBox38 = new RichTextBox();
            this.RichTextBox39 = new RichTextBox();
            this.RichTextBox40 = new RichTextBox();
            this.TabPage5 = new TabPage();
            this.RichTextBox45 = new RichTextBox();
            this.RichTextBox46 = new RichTextBox();
            this.RichTextBox47 = new RichTextBox();
            this.RichTextBox48 = new RichTextBox();
            this.RichTextBox49 = new RichTextBox();
            this.RichTextBox50 = new RichTextBox();
            this.RichTextBox51 = new RichTextBox();
            this.RichTextBox52 = new RichTextBox();
            this.RichTextBox53 = new RichTextBox();
            this.RichTextBox54 = new RichTextBox();
            this.RichTextBox55 = new RichTextBox();
            this.TabPage6 = new TabPage();
            this.RichTextBox56 = new RichTextBox();
            this.RichTextBox57 = new RichTextBox();
            this.RichTextBox58 = new RichTextBox();
            this.RichTextBox59 = new RichTextBox();
            this.RichTextBox60 = new RichTextBox();
            this.RichTextBox61 = new RichTextBox();
            this.RichTextBox62 = new RichTextBox();
            this.RichTextBox63 = new RichTextBox();
            this.RichTextBox64 = new RichTextBox();
            this.RichTextBox65 = new RichTextBox();
            this.RichTextBox66 = new RichTextBox();
            this.TabPage7 = new TabPage();
            this.RichTextBox67 = new RichTextBox();
            this.RichTextBox68 = new RichTextBox();
            this.RichTextBox69 = new RichTextBox();
            this.RichTextBox70 = new RichTextBox();
            this.RichTextBox71 = new RichTextBox();
            this.RichTextBox72 = new RichTextBox();
            this.RichTextBox73 = new RichTextBox();
            this.RichTextBox74 = new RichTextBox();
            this.RichTextBox75 = new RichTextBox();
            this.RichTextBox76 = new RichTextBox();
            this.RichTextBox77 = new RichTextBox();
            this.TabPage8 = new TabPage();
            this.RichTextBox78 = new RichTextBox();
            this.RichTextBox79 = new RichTextBox();
            this.RichTextBox80 = new RichTextBox();
            this.RichTextBox81 = new RichTextBox();
            this.RichTextBox82 = new RichTextBox();
            this.RichTextBox83 = new RichTextBox();
            this.RichTextBox84 = new RichTextBox();
            this.RichTextBox85 = new RichTextBox();
            this.RichTextBox86 = new RichTextBox();
            this.RichTextBox87 = new RichTextBox();
            this.RichTextBox88 = new RichTextBox();
            this.TabPage9 = new TabPage();
            this.RichTextBox89 = new RichTextBox();
            this.RichTextBox90 = new RichTextBox();
            this.RichTextBox91 = new RichTextBox();
            this.RichTextBox92 = new RichTextBox();
            this.RichTextBox93 = new RichTextBox();
            this.RichTextBox94 = new RichTextBox();
            this.RichTextBox95 = new RichTextBox();
            this.RichTextBox96 = new RichTextBox();
            this.RichTextBox97 = new RichTextBox();
            this.RichTextBox98 = new RichTextBox();
            this.RichTextBox99 = new RichTextBox();
            this.TabPage10 = new TabPage();
            this.RichTextBox100 = new RichTextBox();
            this.RichTextBox101 = new RichTextBox();
            this.RichTextBox102 = new RichTextBox();
            this.RichTextBox103 = new RichTextBox();
            this.RichTextBox104 = new RichTextBox();
            this.RichTextBox105 = new RichTextBox();
            this.RichTextBox106 = new RichTextBox();
            this.RichTextBox107 = new RichTextBox();
            this.RichTextBox108 = new RichTextBox();
            this.RichTextBox109 = new RichTextBox();
            this.RichTextBox110 = new RichTextBox();
            this.Button1 = new Button();
            this.Button2 = new Button();
            this.PictureBox1 = new PictureBox();
            this.TabControl1.SuspendLayout();
            this.TabPage1.SuspendLayout();
            this.TabPage2.SuspendLayout();
            this.TabPage3.SuspendLayout();
            this.TabPage4.SuspendLayout();
            this.TabPage5.SuspendLayout();
            this.TabPage6.SuspendLayout();
            this.TabPage7.SuspendLayout();
            this.TabPage8.SuspendLayout();
            this.TabPage9.SuspendLayout();
            this.TabPage10.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.PictureBox1).BeginInit();
            this.SuspendLayout();
            // 
            // TabControl1
            // 
            this.TabControl1.Alignment = TabAlignment.Left;
            this.TabControl1.Controls.Add(this.TabPage1);
            this.TabControl1.Controls.Add(this.TabPage2);
            this.TabControl1.Controls.Add(this.TabPage3);
            this.TabControl1.Controls.Add(this.TabPage4);
            this.TabControl1.Controls.Add(this.TabPage5);
            this.TabControl1.Controls.Add(this.TabPage6);
            this.TabControl1.Controls.Add(this.TabPage7);
            this.TabControl1.Controls.Add(this.TabPage8);
            this.TabControl1.Controls.Add(this.TabPage9);
            this.TabControl1.Controls.Add(this.TabPage10);
            this.TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed;
            this.TabControl1.Font = new System.Drawing.Font("Arial", 14.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.TabControl1.ItemSize = new Size(40, 50);
            this.TabControl1.Location = new Point(12, 50);
            this.TabControl1.Multiline = true;
            this.TabControl1.Name = "TabControl1";
            this.TabControl1.SelectedIndex = 0;
            this.TabControl1.Size = new Size(259, 465);
            this.TabControl1.SizeMode = TabSizeMode.Fixed;
            this.TabControl1.TabIndex = 0;
            // 
            // tabPage1
            // 
            this.TabPage1.Controls.Add(this.RichTextBox41);
            this.TabPage1.Controls.Add(this.RichTextBox10);
            this.TabPage1.Controls.Add(this.RichTextBox9);
            this.TabPage1.Controls.Add(this.RichTextBox8);
            this.TabPage1.Controls.Add(this.RichTextBox7);
            this.TabPage1.Controls.Add(this.RichTextBox6);
            this.TabPage1.Controls.Add(this.RichTextBox5);
            this.TabPage1.Controls.Add(this.RichTextBox4);
            this.TabPage1.Controls.Add(this.RichTextBox3);
            this.TabPage1.Controls.Add(this.RichTextBox2);
            this.TabPage1.Controls.Add(this.RichTextBox1);
            this.TabPage1.Location = new Point(54, 4);
            this.TabPage1.Name = "TabPage1";
            this.TabPage1.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage1.Size = new Size(201, 457);
            this.TabPage1.TabIndex = 0;
            this.TabPage1.Text = "1";
            this.TabPage1.UseVisualStyleBackColor = true;
            // 
            // RichTextBox41
            // 
            this.RichTextBox41.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox41.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox41.Location = new Point(6, 416);
            this.RichTextBox41.Name = "RichTextBox41";
            this.RichTextBox41.ReadOnly = true;
            this.RichTextBox41.Size = new Size(141, 35);
            this.RichTextBox41.TabIndex = 11;
            this.RichTextBox41.Text = "1 x 10 = 10";
            // 
            // RichTextBox10
            // 
            this.RichTextBox10.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox10.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox10.Location = new Point(7, 375);
            this.RichTextBox10.Name = "RichTextBox10";
            this.RichTextBox10.ReadOnly = true;
            this.RichTextBox10.Size = new Size(141, 35);
            this.RichTextBox10.TabIndex = 10;
            this.RichTextBox10.Text = "1 x 9 = 9";
            // 
            // RichTextBox9
            // 
            this.RichTextBox9.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox9.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox9.Location = new Point(7, 334);
            this.RichTextBox9.Name = "RichTextBox9";
            this.RichTextBox9.ReadOnly = true;
            this.RichTextBox9.Size = new Size(141, 35);
            this.RichTextBox9.TabIndex = 9;
            this.RichTextBox9.Text = "1 x 8 = 8";
            // 
            // RichTextBox8
            // 
            this.RichTextBox8.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox8.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox8.Location = new Point(7, 293);
            this.RichTextBox8.Name = "RichTextBox8";
            this.RichTextBox8.ReadOnly = true;
            this.RichTextBox8.Size = new Size(141, 35);
            this.RichTextBox8.TabIndex = 8;
            this.RichTextBox8.Text = "1 x 7 = 7";
            // 
            // RichTextBox7
            // 
            this.RichTextBox7.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox7.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox7.Location = new Point(7, 252);
            this.RichTextBox7.Name = "RichTextBox7";
            this.RichTextBox7.ReadOnly = true;
            this.RichTextBox7.Size = new Size(141, 35);
            this.RichTextBox7.TabIndex = 7;
            this.RichTextBox7.Text = "1 x 6 = 6";
            // 
            // RichTextBox6
            // 
            this.RichTextBox6.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox6.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox6.Location = new Point(7, 211);
            this.RichTextBox6.Name = "RichTextBox6";
            this.RichTextBox6.ReadOnly = true;
            this.RichTextBox6.Size = new Size(141, 35);
            this.RichTextBox6.TabIndex = 6;
            this.RichTextBox6.Text = "1 x 5 = 5";
            // 
            // RichTextBox5
            // 
            this.RichTextBox5.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox5.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox5.Location = new Point(7, 170);
            this.RichTextBox5.Name = "RichTextBox5";
            this.RichTextBox5.ReadOnly = true;
            this.RichTextBox5.Size = new Size(141, 35);
            this.RichTextBox5.TabIndex = 5;
            this.RichTextBox5.Text = "1 x 4 = 4";
            // 
            // RichTextBox4
            // 
            this.RichTextBox4.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox4.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox4.Location = new Point(7, 129);
            this.RichTextBox4.Name = "RichTextBox4";
            this.RichTextBox4.ReadOnly = true;
            this.RichTextBox4.Size = new Size(141, 35);
            this.RichTextBox4.TabIndex = 4;
            this.RichTextBox4.Text = "1 x 3 = 3";
            // 
            // RichTextBox3
            // 
            this.RichTextBox3.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox3.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox3.Location = new Point(7, 88);
            this.RichTextBox3.Name = "RichTextBox3";
            this.RichTextBox3.ReadOnly = true;
            this.RichTextBox3.Size = new Size(141, 35);
            this.RichTextBox3.TabIndex = 3;
            this.RichTextBox3.Text = "1 x 2 = 2";
            // 
            // RichTextBox2
            // 
            this.RichTextBox2.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox2.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox2.Location = new Point(7, 47);
            this.RichTextBox2.Name = "RichTextBox2";
            this.RichTextBox2.ReadOnly = true;
            this.RichTextBox2.Size = new Size(141, 35);
            this.RichTextBox2.TabIndex = 2;
            this.RichTextBox2.Text = "1 x 1 = 1";
            // 
            // RichTextBox1
            // 
            this.RichTextBox1.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox1.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox1.Location = new Point(7, 6);
            this.RichTextBox1.Name = "RichTextBox1";
            this.RichTextBox1.ReadOnly = true;
            this.RichTextBox1.Size = new Size(141, 35);
            this.RichTextBox1.TabIndex = 0;
            this.RichTextBox1.Text = "1 x 0 = 0";
            // 
            // tabPage2
            // 
            this.TabPage2.Controls.Add(this.RichTextBox42);
            this.TabPage2.Controls.Add(this.RichTextBox11);
            this.TabPage2.Controls.Add(this.RichTextBox12);
            this.TabPage2.Controls.Add(this.RichTextBox13);
            this.TabPage2.Controls.Add(this.RichTextBox14);
            this.TabPage2.Controls.Add(this.RichTextBox15);
            this.TabPage2.Controls.Add(this.RichTextBox16);
            this.TabPage2.Controls.Add(this.RichTextBox17);
            this.TabPage2.Controls.Add(this.RichTextBox18);
            this.TabPage2.Controls.Add(this.RichTextBox19);
            this.TabPage2.Controls.Add(this.RichTextBox20);
            this.TabPage2.Location = new Point(54, 4);
            this.TabPage2.Name = "TabPage2";
            this.TabPage2.Padding = new System.Windows.Forms.Padding(3);
            this.TabPage2.Size = new Size(201, 457);
            this.TabPage2.TabIndex = 1;
            this.TabPage2.Text = "2";
            this.TabPage2.UseVisualStyleBackColor = true;
            // 
            // RichTextBox42
            // 
            this.RichTextBox42.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox42.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox42.Location = new Point(6, 416);
            this.RichTextBox42.Name = "RichTextBox42";
            this.RichTextBox42.ReadOnly = true;
            this.RichTextBox42.Size = new Size(141, 35);
            this.RichTextBox42.TabIndex = 23;
            this.RichTextBox42.Text = "2 x 10 = 20";
            // 
            // RichTextBox11
            // 
            this.RichTextBox11.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox11.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox11.Location = new Point(7, 375);
            this.RichTextBox11.Name = "RichTextBox11";
            this.RichTextBox11.ReadOnly = true;
            this.RichTextBox11.Size = new Size(141, 35);
            this.RichTextBox11.TabIndex = 22;
            this.RichTextBox11.Text = "2 x 9 = 18";
            // 
            // RichTextBox12
            // 
            this.RichTextBox12.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox12.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox12.Location = new Point(7, 334);
            this.RichTextBox12.Name = "RichTextBox12";
            this.RichTextBox12.ReadOnly = true;
            this.RichTextBox12.Size = new Size(141, 35);
            this.RichTextBox12.TabIndex = 21;
            this.RichTextBox12.Text = "2 x 8 = 16";
            // 
            // RichTextBox13
            // 
            this.RichTextBox13.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox13.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox13.Location = new Point(7, 293);
            this.RichTextBox13.Name = "RichTextBox13";
            this.RichTextBox13.ReadOnly = true;
            this.RichTextBox13.Size = new Size(141, 35);
            this.RichTextBox13.TabIndex = 20;
            this.RichTextBox13.Text = "2 x 7 = 14";
            // 
            // RichTextBox14
            // 
            this.RichTextBox14.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox14.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox14.Location = new Point(7, 252);
            this.RichTextBox14.Name = "RichTextBox14";
            this.RichTextBox14.ReadOnly = true;
            this.RichTextBox14.Size = new Size(141, 35);
            this.RichTextBox14.TabIndex = 19;
            this.RichTextBox14.Text = "2 x 6 = 12";
            // 
            // RichTextBox15
            // 
            this.RichTextBox15.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox15.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox15.Location = new Point(7, 211);
            this.RichTextBox15.Name = "RichTextBox15";
            this.RichTextBox15.ReadOnly = true;
            this.RichTextBox15.Size = new Size(141, 35);
            this.RichTextBox15.TabIndex = 18;
            this.RichTextBox15.Text = "2 x 5 = 10";
            // 
            // RichTextBox16
            // 
            this.RichTextBox16.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox16.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox16.Location = new Point(7, 170);
            this.RichTextBox16.Name = "RichTextBox16";
            this.RichTextBox16.ReadOnly = true;
            this.RichTextBox16.Size = new Size(141, 35);
            this.RichTextBox16.TabIndex = 17;
            this.RichTextBox16.Text = "2 x 4 = 8";
            // 
            // RichTextBox17
            // 
            this.RichTextBox17.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox17.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox17.Location = new Point(7, 129);
            this.RichTextBox17.Name = "RichTextBox17";
            this.RichTextBox17.ReadOnly = true;
            this.RichTextBox17.Size = new Size(141, 35);
            this.RichTextBox17.TabIndex = 16;
            this.RichTextBox17.Text = "2 x 3 = 6";
            // 
            // RichTextBox18
            // 
            this.RichTextBox18.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox18.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox18.Location = new Point(7, 88);
            this.RichTextBox18.Name = "RichTextBox18";
            this.RichTextBox18.ReadOnly = true;
            this.RichTextBox18.Size = new Size(141, 35);
            this.RichTextBox18.TabIndex = 15;
            this.RichTextBox18.Text = "2 x 2 = 4";
            // 
            // RichTextBox19
            // 
            this.RichTextBox19.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox19.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox19.Location = new Point(7, 47);
            this.RichTextBox19.Name = "RichTextBox19";
            this.RichTextBox19.ReadOnly = true;
            this.RichTextBox19.Size = new Size(141, 35);
            this.RichTextBox19.TabIndex = 14;
            this.RichTextBox19.Text = "2 x 1 = 2";
            // 
            // RichTextBox20
            // 
            this.RichTextBox20.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox20.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox20.Location = new Point(7, 6);
            this.RichTextBox20.Name = "RichTextBox20";
            this.RichTextBox20.ReadOnly = true;
            this.RichTextBox20.Size = new Size(141, 35);
            this.RichTextBox20.TabIndex = 12;
            this.RichTextBox20.Text = "2 x 0 = 0";
            // 
            // TabPage3
            // 
            this.TabPage3.Controls.Add(this.RichTextBox43);
            this.TabPage3.Controls.Add(this.RichTextBox21);
            this.TabPage3.Controls.Add(this.RichTextBox22);
            this.TabPage3.Controls.Add(this.RichTextBox23);
            this.TabPage3.Controls.Add(this.RichTextBox24);
            this.TabPage3.Controls.Add(this.RichTextBox25);
            this.TabPage3.Controls.Add(this.RichTextBox26);
            this.TabPage3.Controls.Add(this.RichTextBox27);
            this.TabPage3.Controls.Add(this.RichTextBox28);
            this.TabPage3.Controls.Add(this.RichTextBox29);
            this.TabPage3.Controls.Add(this.RichTextBox30);
            this.TabPage3.Location = new Point(54, 4);
            this.TabPage3.Name = "TabPage3";
            this.TabPage3.Size = new Size(201, 457);
            this.TabPage3.TabIndex = 2;
            this.TabPage3.Text = "3";
            this.TabPage3.UseVisualStyleBackColor = true;
            // 
            // RichTextBox43
            // 
            this.RichTextBox43.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox43.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox43.Location = new Point(7, 415);
            this.RichTextBox43.Name = "RichTextBox43";
            this.RichTextBox43.ReadOnly = true;
            this.RichTextBox43.Size = new Size(141, 35);
            this.RichTextBox43.TabIndex = 33;
            this.RichTextBox43.Text = "3 x 10 = 30";
            // 
            // RichTextBox21
            // 
            this.RichTextBox21.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox21.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox21.Location = new Point(7, 374);
            this.RichTextBox21.Name = "RichTextBox21";
            this.RichTextBox21.ReadOnly = true;
            this.RichTextBox21.Size = new Size(141, 35);
            this.RichTextBox21.TabIndex = 32;
            this.RichTextBox21.Text = "3 x 9 = 27";
            // 
            // RichTextBox22
            // 
            this.RichTextBox22.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox22.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox22.Location = new Point(7, 333);
            this.RichTextBox22.Name = "RichTextBox22";
            this.RichTextBox22.ReadOnly = true;
            this.RichTextBox22.Size = new Size(141, 35);
            this.RichTextBox22.TabIndex = 31;
            this.RichTextBox22.Text = "3 x 8 = 24";
            // 
            // RichTextBox23
            // 
            this.RichTextBox23.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox23.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox23.Location = new Point(7, 292);
            this.RichTextBox23.Name = "RichTextBox23";
            this.RichTextBox23.ReadOnly = true;
            this.RichTextBox23.Size = new Size(141, 35);
            this.RichTextBox23.TabIndex = 30;
            this.RichTextBox23.Text = "3 x 7 = 21";
            // 
            // RichTextBox24
            // 
            this.RichTextBox24.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox24.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox24.Location = new Point(7, 251);
            this.RichTextBox24.Name = "RichTextBox24";
            this.RichTextBox24.ReadOnly = true;
            this.RichTextBox24.Size = new Size(141, 35);
            this.RichTextBox24.TabIndex = 29;
            this.RichTextBox24.Text = "3 x 6 = 18";
            // 
            // RichTextBox25
            // 
            this.RichTextBox25.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox25.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox25.Location = new Point(7, 210);
            this.RichTextBox25.Name = "RichTextBox25";
            this.RichTextBox25.ReadOnly = true;
            this.RichTextBox25.Size = new Size(141, 35);
            this.RichTextBox25.TabIndex = 28;
            this.RichTextBox25.Text = "3 x 5 = 15";
            // 
            // RichTextBox26
            // 
            this.RichTextBox26.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox26.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox26.Location = new Point(7, 169);
            this.RichTextBox26.Name = "RichTextBox26";
            this.RichTextBox26.ReadOnly = true;
            this.RichTextBox26.Size = new Size(141, 35);
            this.RichTextBox26.TabIndex = 27;
            this.RichTextBox26.Text = "3 x 4 = 12";
            // 
            // RichTextBox27
            // 
            this.RichTextBox27.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox27.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox27.Location = new Point(7, 128);
            this.RichTextBox27.Name = "RichTextBox27";
            this.RichTextBox27.ReadOnly = true;
            this.RichTextBox27.Size = new Size(141, 35);
            this.RichTextBox27.TabIndex = 26;
            this.RichTextBox27.Text = "3 x 3 = 9";
            // 
            // RichTextBox28
            // 
            this.RichTextBox28.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox28.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox28.Location = new Point(7, 87);
            this.RichTextBox28.Name = "RichTextBox28";
            this.RichTextBox28.ReadOnly = true;
            this.RichTextBox28.Size = new Size(141, 35);
            this.RichTextBox28.TabIndex = 25;
            this.RichTextBox28.Text = "3 x 2 = 6";
            // 
            // RichTextBox29
            // 
            this.RichTextBox29.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox29.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox29.Location = new Point(7, 46);
            this.RichTextBox29.Name = "RichTextBox29";
            this.RichTextBox29.ReadOnly = true;
            this.RichTextBox29.Size = new Size(141, 35);
            this.RichTextBox29.TabIndex = 24;
            this.RichTextBox29.Text = "3 x 1 = 3";
            // 
            // RichTextBox30
            // 
            this.RichTextBox30.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox30.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox30.Location = new Point(7, 5);
            this.RichTextBox30.Name = "RichTextBox30";
            this.RichTextBox30.ReadOnly = true;
            this.RichTextBox30.Size = new Size(141, 35);
            this.RichTextBox30.TabIndex = 23;
            this.RichTextBox30.Text = "3 x 0 = 0";
            // 
            // TabPage4
            // 
            this.TabPage4.Controls.Add(this.RichTextBox44);
            this.TabPage4.Controls.Add(this.RichTextBox31);
            this.TabPage4.Controls.Add(this.RichTextBox32);
            this.TabPage4.Controls.Add(this.RichTextBox33);
            this.TabPage4.Controls.Add(this.RichTextBox34);
            this.TabPage4.Controls.Add(this.RichTextBox35);
            this.TabPage4.Controls.Add(this.RichTextBox36);
            this.TabPage4.Controls.Add(this.RichTextBox37);
            this.TabPage4.Controls.Add(this.RichTextBox38);
            this.TabPage4.Controls.Add(this.RichTextBox39);
            this.TabPage4.Controls.Add(this.RichTextBox40);
            this.TabPage4.Location = new Point(54, 4);
            this.TabPage4.Name = "TabPage4";
            this.TabPage4.Size = new Size(201, 457);
            this.TabPage4.TabIndex = 3;
            this.TabPage4.Text = "4";
            this.TabPage4.UseVisualStyleBackColor = true;
            // 
            // RichTextBox44
            // 
            this.RichTextBox44.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox44.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox44.Location = new Point(7, 415);
            this.RichTextBox44.Name = "RichTextBox44";
            this.RichTextBox44.ReadOnly = true;
            this.RichTextBox44.Size = new Size(141, 35);
            this.RichTextBox44.TabIndex = 33;
            this.RichTextBox44.Text = "4 x 10 = 40";
            // 
            // RichTextBox31
            // 
            this.RichTextBox31.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox31.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox31.Location = new Point(7, 374);
            this.RichTextBox31.Name = "RichTextBox31";
            this.RichTextBox31.ReadOnly = true;
            this.RichTextBox31.Size = new Size(141, 35);
            this.RichTextBox31.TabIndex = 32;
            this.RichTextBox31.Text = "4 x 9 = 36";
            // 
            // RichTextBox32
            // 
            this.RichTextBox32.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox32.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox32.Location = new Point(7, 333);
            this.RichTextBox32.Name = "RichTextBox32";
            this.RichTextBox32.ReadOnly = true;
            this.RichTextBox32.Size = new Size(141, 35);
            this.RichTextBox32.TabIndex = 31;
            this.RichTextBox32.Text = "4 x 8 = 32";
            // 
            // RichTextBox33
            // 
            this.RichTextBox33.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox33.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox33.Location = new Point(7, 292);
            this.RichTextBox33.Name = "RichTextBox33";
            this.RichTextBox33.ReadOnly = true;
            this.RichTextBox33.Size = new Size(141, 35);
            this.RichTextBox33.TabIndex = 30;
            this.RichTextBox33.Text = "4 x 7 = 28";
            // 
            // RichTextBox34
            // 
            this.RichTextBox34.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox34.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox34.Location = new Point(7, 251);
            this.RichTextBox34.Name = "RichTextBox34";
            this.RichTextBox34.ReadOnly = true;
            this.RichTextBox34.Size = new Size(141, 35);
            this.RichTextBox34.TabIndex = 29;
            this.RichTextBox34.Text = "4 x 6 = 24";
            // 
            // RichTextBox35
            // 
            this.RichTextBox35.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox35.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox35.Location = new Point(7, 210);
            this.RichTextBox35.Name = "RichTextBox35";
            this.RichTextBox35.ReadOnly = true;
            this.RichTextBox35.Size = new Size(141, 35);
            this.RichTextBox35.TabIndex = 28;
            this.RichTextBox35.Text = "4 x 5 = 20";
            // 
            // RichTextBox36
            // 
            this.RichTextBox36.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox36.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox36.Location = new Point(7, 169);
            this.RichTextBox36.Name = "RichTextBox36";
            this.RichTextBox36.ReadOnly = true;
            this.RichTextBox36.Size = new Size(141, 35);
            this.RichTextBox36.TabIndex = 27;
            this.RichTextBox36.Text = "4 x 4 = 16";
            // 
            // RichTextBox37
            // 
            this.RichTextBox37.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox37.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox37.Location = new Point(7, 128);
            this.RichTextBox37.Name = "RichTextBox37";
            this.RichTextBox37.ReadOnly = true;
            this.RichTextBox37.Size = new Size(141, 35);
            this.RichTextBox37.TabIndex = 26;
            this.RichTextBox37.Text = "4 x 3 = 12";
            // 
            // RichTextBox38
            // 
            this.RichTextBox38.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox38.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox38.Location = new Point(7, 87);
            this.RichTextBox38.Name = "RichTextBox38";
            this.RichTextBox38.ReadOnly = true;
            this.RichTextBox38.Size = new Size(141, 35);
            this.RichTextBox38.TabIndex = 25;
            this.RichTextBox38.Text = "4 x 2 = 8";
            // 
            // RichTextBox39
            // 
            this.RichTextBox39.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox39.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox39.Location = new Point(7, 46);
            this.RichTextBox39.Name = "RichTextBox39";
            this.RichTextBox39.ReadOnly = true;
            this.RichTextBox39.Size = new Size(141, 35);
            this.RichTextBox39.TabIndex = 24;
            this.RichTextBox39.Text = "4 x 1 = 4";
            // 
            // RichTextBox40
            // 
            this.RichTextBox40.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox40.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox40.Location = new Point(7, 5);
            this.RichTextBox40.Name = "RichTextBox40";
            this.RichTextBox40.ReadOnly = true;
            this.RichTextBox40.Size = new Size(141, 35);
            this.RichTextBox40.TabIndex = 23;
            this.RichTextBox40.Text = "4 x 0 = 0";
            // 
            // TabPage5
            // 
            this.TabPage5.Controls.Add(this.RichTextBox45);
            this.TabPage5.Controls.Add(this.RichTextBox46);
            this.TabPage5.Controls.Add(this.RichTextBox47);
            this.TabPage5.Controls.Add(this.RichTextBox48);
            this.TabPage5.Controls.Add(this.RichTextBox49);
            this.TabPage5.Controls.Add(this.RichTextBox50);
            this.TabPage5.Controls.Add(this.RichTextBox51);
            this.TabPage5.Controls.Add(this.RichTextBox52);
            this.TabPage5.Controls.Add(this.RichTextBox53);
            this.TabPage5.Controls.Add(this.RichTextBox54);
            this.TabPage5.Controls.Add(this.RichTextBox55);
            this.TabPage5.Location = new Point(54, 4);
            this.TabPage5.Name = "TabPage5";
            this.TabPage5.Size = new Size(201, 457);
            this.TabPage5.TabIndex = 4;
            this.TabPage5.Text = "5";
            this.TabPage5.UseVisualStyleBackColor = true;
            // 
            // RichTextBox45
            // 
            this.RichTextBox45.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox45.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox45.Location = new Point(7, 416);
            this.RichTextBox45.Name = "RichTextBox45";
            this.RichTextBox45.ReadOnly = true;
            this.RichTextBox45.Size = new Size(141, 35);
            this.RichTextBox45.TabIndex = 44;
            this.RichTextBox45.Text = "5 x 10 = 50";
            // 
            // RichTextBox46
            // 
            this.RichTextBox46.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox46.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox46.Location = new Point(7, 375);
            this.RichTextBox46.Name = "RichTextBox46";
            this.RichTextBox46.ReadOnly = true;
            this.RichTextBox46.Size = new Size(141, 35);
            this.RichTextBox46.TabIndex = 43;
            this.RichTextBox46.Text = "5 x 9 = 45";
            // 
            // RichTextBox47
            // 
            this.RichTextBox47.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox47.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox47.Location = new Point(7, 334);
            this.RichTextBox47.Name = "RichTextBox47";
            this.RichTextBox47.ReadOnly = true;
            this.RichTextBox47.Size = new Size(141, 35);
            this.RichTextBox47.TabIndex = 42;
            this.RichTextBox47.Text = "5 x 8 = 40";
            // 
            // RichTextBox48
            // 
            this.RichTextBox48.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox48.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox48.Location = new Point(7, 293);
            this.RichTextBox48.Name = "RichTextBox48";
            this.RichTextBox48.ReadOnly = true;
            this.RichTextBox48.Size = new Size(141, 35);
            this.RichTextBox48.TabIndex = 41;
            this.RichTextBox48.Text = "5 x 7 = 35";
            // 
            // RichTextBox49
            // 
            this.RichTextBox49.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox49.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox49.Location = new Point(7, 252);
            this.RichTextBox49.Name = "RichTextBox49";
            this.RichTextBox49.ReadOnly = true;
            this.RichTextBox49.Size = new Size(141, 35);
            this.RichTextBox49.TabIndex = 40;
            this.RichTextBox49.Text = "5 x 6 = 30";
            // 
            // RichTextBox50
            // 
            this.RichTextBox50.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox50.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox50.Location = new Point(7, 211);
            this.RichTextBox50.Name = "RichTextBox50";
            this.RichTextBox50.ReadOnly = true;
            this.RichTextBox50.Size = new Size(141, 35);
            this.RichTextBox50.TabIndex = 39;
            this.RichTextBox50.Text = "5 x 5 = 25";
            // 
            // RichTextBox51
            // 
            this.RichTextBox51.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox51.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox51.Location = new Point(7, 170);
            this.RichTextBox51.Name = "RichTextBox51";
            this.RichTextBox51.ReadOnly = true;
            this.RichTextBox51.Size = new Size(141, 35);
            this.RichTextBox51.TabIndex = 38;
            this.RichTextBox51.Text = "5 x 4 = 20";
            // 
            // RichTextBox52
            // 
            this.RichTextBox52.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox52.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox52.Location = new Point(7, 129);
            this.RichTextBox52.Name = "RichTextBox52";
            this.RichTextBox52.ReadOnly = true;
            this.RichTextBox52.Size = new Size(141, 35);
            this.RichTextBox52.TabIndex = 37;
            this.RichTextBox52.Text = "5 x 3 = 15";
            // 
            // RichTextBox53
            // 
            this.RichTextBox53.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox53.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox53.Location = new Point(7, 88);
            this.RichTextBox53.Name = "RichTextBox53";
            this.RichTextBox53.ReadOnly = true;
            this.RichTextBox53.Size = new Size(141, 35);
            this.RichTextBox53.TabIndex = 36;
            this.RichTextBox53.Text = "5 x 2 = 10";
            // 
            // RichTextBox54
            // 
            this.RichTextBox54.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox54.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox54.Location = new Point(7, 47);
            this.RichTextBox54.Name = "RichTextBox54";
            this.RichTextBox54.ReadOnly = true;
            this.RichTextBox54.Size = new Size(141, 35);
            this.RichTextBox54.TabIndex = 35;
            this.RichTextBox54.Text = "5 x 1 = 5";
            // 
            // RichTextBox55
            // 
            this.RichTextBox55.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox55.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox55.Location = new Point(7, 6);
            this.RichTextBox55.Name = "RichTextBox55";
            this.RichTextBox55.ReadOnly = true;
            this.RichTextBox55.Size = new Size(141, 35);
            this.RichTextBox55.TabIndex = 34;
            this.RichTextBox55.Text = "5 x 0 = 0";
            // 
            // TabPage6
            // 
            this.TabPage6.Controls.Add(this.RichTextBox56);
            this.TabPage6.Controls.Add(this.RichTextBox57);
            this.TabPage6.Controls.Add(this.RichTextBox58);
            this.TabPage6.Controls.Add(this.RichTextBox59);
            this.TabPage6.Controls.Add(this.RichTextBox60);
            this.TabPage6.Controls.Add(this.RichTextBox61);
            this.TabPage6.Controls.Add(this.RichTextBox62);
            this.TabPage6.Controls.Add(this.RichTextBox63);
            this.TabPage6.Controls.Add(this.RichTextBox64);
            this.TabPage6.Controls.Add(this.RichTextBox65);
            this.TabPage6.Controls.Add(this.RichTextBox66);
            this.TabPage6.Location = new Point(54, 4);
            this.TabPage6.Name = "TabPage6";
            this.TabPage6.Size = new Size(201, 457);
            this.TabPage6.TabIndex = 5;
            this.TabPage6.Text = "6";
            this.TabPage6.UseVisualStyleBackColor = true;
            // 
            // RichTextBox56
            // 
            this.RichTextBox56.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox56.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox56.Location = new Point(7, 416);
            this.RichTextBox56.Name = "RichTextBox56";
            this.RichTextBox56.ReadOnly = true;
            this.RichTextBox56.Size = new Size(141, 35);
            this.RichTextBox56.TabIndex = 44;
            this.RichTextBox56.Text = "6 x 10 = 60";
            // 
            // RichTextBox57
            // 
            this.RichTextBox57.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox57.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox57.Location = new Point(7, 375);
            this.RichTextBox57.Name = "RichTextBox57";
            this.RichTextBox57.ReadOnly = true;
            this.RichTextBox57.Size = new Size(141, 35);
            this.RichTextBox57.TabIndex = 43;
            this.RichTextBox57.Text = "6 x 9 = 54";
            // 
            // RichTextBox58
            // 
            this.RichTextBox58.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox58.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox58.Location = new Point(7, 334);
            this.RichTextBox58.Name = "RichTextBox58";
            this.RichTextBox58.ReadOnly = true;
            this.RichTextBox58.Size = new Size(141, 35);
            this.RichTextBox58.TabIndex = 42;
            this.RichTextBox58.Text = "6 x 8 = 48";
            // 
            // RichTextBox59
            // 
            this.RichTextBox59.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox59.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox59.Location = new Point(7, 293);
            this.RichTextBox59.Name = "RichTextBox59";
            this.RichTextBox59.ReadOnly = true;
            this.RichTextBox59.Size = new Size(141, 35);
            this.RichTextBox59.TabIndex = 41;
            this.RichTextBox59.Text = "6 x 7 = 42";
            // 
            // RichTextBox60
            // 
            this.RichTextBox60.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox60.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox60.Location = new Point(7, 252);
            this.RichTextBox60.Name = "RichTextBox60";
            this.RichTextBox60.ReadOnly = true;
            this.RichTextBox60.Size = new Size(141, 35);
            this.RichTextBox60.TabIndex = 40;
            this.RichTextBox60.Text = "6 x 6 = 36";
            // 
            // RichTextBox61
            // 
            this.RichTextBox61.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox61.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox61.Location = new Point(7, 211);
            this.RichTextBox61.Name = "RichTextBox61";
            this.RichTextBox61.ReadOnly = true;
            this.RichTextBox61.Size = new Size(141, 35);
            this.RichTextBox61.TabIndex = 39;
            this.RichTextBox61.Text = "6 x 5 = 30";
            // 
            // RichTextBox62
            // 
            this.RichTextBox62.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox62.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox62.Location = new Point(7, 170);
            this.RichTextBox62.Name = "RichTextBox62";
            this.RichTextBox62.ReadOnly = true;
            this.RichTextBox62.Size = new Size(141, 35);
            this.RichTextBox62.TabIndex = 38;
            this.RichTextBox62.Text = "6 x 4 = 24";
            // 
            // RichTextBox63
            // 
            this.RichTextBox63.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox63.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox63.Location = new Point(7, 129);
            this.RichTextBox63.Name = "RichTextBox63";
            this.RichTextBox63.ReadOnly = true;
            this.RichTextBox63.Size = new Size(141, 35);
            this.RichTextBox63.TabIndex = 37;
            this.RichTextBox63.Text = "6 x 3 = 18";
            // 
            // RichTextBox64
            // 
            this.RichTextBox64.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox64.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox64.Location = new Point(7, 88);
            this.RichTextBox64.Name = "RichTextBox64";
            this.RichTextBox64.ReadOnly = true;
            this.RichTextBox64.Size = new Size(141, 35);
            this.RichTextBox64.TabIndex = 36;
            this.RichTextBox64.Text = "6 x 2 = 12";
            // 
            // RichTextBox65
            // 
            this.RichTextBox65.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox65.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox65.Location = new Point(7, 47);
            this.RichTextBox65.Name = "RichTextBox65";
            this.RichTextBox65.ReadOnly = true;
            this.RichTextBox65.Size = new Size(141, 35);
            this.RichTextBox65.TabIndex = 35;
            this.RichTextBox65.Text = "6 x 1 = 6";
            // 
            // RichTextBox66
            // 
            this.RichTextBox66.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox66.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox66.Location = new Point(7, 6);
            this.RichTextBox66.Name = "RichTextBox66";
            this.RichTextBox66.ReadOnly = true;
            this.RichTextBox66.Size = new Size(141, 35);
            this.RichTextBox66.TabIndex = 34;
            this.RichTextBox66.Text = "6 x 0 = 0";
            // 
            // TabPage7
            // 
            this.TabPage7.Controls.Add(this.RichTextBox67);
            this.TabPage7.Controls.Add(this.RichTextBox68);
            this.TabPage7.Controls.Add(this.RichTextBox69);
            this.TabPage7.Controls.Add(this.RichTextBox70);
            this.TabPage7.Controls.Add(this.RichTextBox71);
            this.TabPage7.Controls.Add(this.RichTextBox72);
            this.TabPage7.Controls.Add(this.RichTextBox73);
            this.TabPage7.Controls.Add(this.RichTextBox74);
            this.TabPage7.Controls.Add(this.RichTextBox75);
            this.TabPage7.Controls.Add(this.RichTextBox76);
            this.TabPage7.Controls.Add(this.RichTextBox77);
            this.TabPage7.Location = new Point(54, 4);
            this.TabPage7.Name = "TabPage7";
            this.TabPage7.Size = new Size(201, 457);
            this.TabPage7.TabIndex = 6;
            this.TabPage7.Text = "7";
            this.TabPage7.UseVisualStyleBackColor = true;
            // 
            // RichTextBox67
            // 
            this.RichTextBox67.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox67.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox67.Location = new Point(7, 416);
            this.RichTextBox67.Name = "RichTextBox67";
            this.RichTextBox67.ReadOnly = true;
            this.RichTextBox67.Size = new Size(141, 35);
            this.RichTextBox67.TabIndex = 44;
            this.RichTextBox67.Text = "7 x 10 = 70";
            // 
            // RichTextBox68
            // 
            this.RichTextBox68.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox68.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox68.Location = new Point(7, 375);
            this.RichTextBox68.Name = "RichTextBox68";
            this.RichTextBox68.ReadOnly = true;
            this.RichTextBox68.Size = new Size(141, 35);
            this.RichTextBox68.TabIndex = 43;
            this.RichTextBox68.Text = "7 x 9 = 63";
            // 
            // RichTextBox69
            // 
            this.RichTextBox69.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox69.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox69.Location = new Point(7, 334);
            this.RichTextBox69.Name = "RichTextBox69";
            this.RichTextBox69.ReadOnly = true;
            this.RichTextBox69.Size = new Size(141, 35);
            this.RichTextBox69.TabIndex = 42;
            this.RichTextBox69.Text = "7 x 8 = 56";
            // 
            // RichTextBox70
            // 
            this.RichTextBox70.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox70.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox70.Location = new Point(7, 293);
            this.RichTextBox70.Name = "RichTextBox70";
            this.RichTextBox70.ReadOnly = true;
            this.RichTextBox70.Size = new Size(141, 35);
            this.RichTextBox70.TabIndex = 41;
            this.RichTextBox70.Text = "7 x 7 = 49";
            // 
            // RichTextBox71
            // 
            this.RichTextBox71.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox71.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox71.Location = new Point(7, 252);
            this.RichTextBox71.Name = "RichTextBox71";
            this.RichTextBox71.ReadOnly = true;
            this.RichTextBox71.Size = new Size(141, 35);
            this.RichTextBox71.TabIndex = 40;
            this.RichTextBox71.Text = "7 x 6 = 42";
            // 
            // RichTextBox72
            // 
            this.RichTextBox72.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox72.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox72.Location = new Point(7, 211);
            this.RichTextBox72.Name = "RichTextBox72";
            this.RichTextBox72.ReadOnly = true;
            this.RichTextBox72.Size = new Size(141, 35);
            this.RichTextBox72.TabIndex = 39;
            this.RichTextBox72.Text = "7 x 5 = 35";
            // 
            // RichTextBox73
            // 
            this.RichTextBox73.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox73.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox73.Location = new Point(7, 170);
            this.RichTextBox73.Name = "RichTextBox73";
            this.RichTextBox73.ReadOnly = true;
            this.RichTextBox73.Size = new Size(141, 35);
            this.RichTextBox73.TabIndex = 38;
            this.RichTextBox73.Text = "7 x 4 = 28";
            // 
            // RichTextBox74
            // 
            this.RichTextBox74.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox74.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox74.Location = new Point(7, 129);
            this.RichTextBox74.Name = "RichTextBox74";
            this.RichTextBox74.ReadOnly = true;
            this.RichTextBox74.Size = new Size(141, 35);
            this.RichTextBox74.TabIndex = 37;
            this.RichTextBox74.Text = "7 x 3 = 21";
            // 
            // RichTextBox75
            // 
            this.RichTextBox75.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox75.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox75.Location = new Point(7, 88);
            this.RichTextBox75.Name = "RichTextBox75";
            this.RichTextBox75.ReadOnly = true;
            this.RichTextBox75.Size = new Size(141, 35);
            this.RichTextBox75.TabIndex = 36;
            this.RichTextBox75.Text = "7 x 2 = 14";
            // 
            // RichTextBox76
            // 
            this.RichTextBox76.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox76.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox76.Location = new Point(7, 47);
            this.RichTextBox76.Name = "RichTextBox76";
            this.RichTextBox76.ReadOnly = true;
            this.RichTextBox76.Size = new Size(141, 35);
            this.RichTextBox76.TabIndex = 35;
            this.RichTextBox76.Text = "7 x 1 = 7";
            // 
            // RichTextBox77
            // 
            this.RichTextBox77.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox77.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox77.Location = new Point(7, 6);
            this.RichTextBox77.Name = "RichTextBox77";
            this.RichTextBox77.ReadOnly = true;
            this.RichTextBox77.Size = new Size(141, 35);
            this.RichTextBox77.TabIndex = 34;
            this.RichTextBox77.Text = "7 x 0 = 0";
            // 
            // TabPage8
            // 
            this.TabPage8.Controls.Add(this.RichTextBox78);
            this.TabPage8.Controls.Add(this.RichTextBox79);
            this.TabPage8.Controls.Add(this.RichTextBox80);
            this.TabPage8.Controls.Add(this.RichTextBox81);
            this.TabPage8.Controls.Add(this.RichTextBox82);
            this.TabPage8.Controls.Add(this.RichTextBox83);
            this.TabPage8.Controls.Add(this.RichTextBox84);
            this.TabPage8.Controls.Add(this.RichTextBox85);
            this.TabPage8.Controls.Add(this.RichTextBox86);
            this.TabPage8.Controls.Add(this.RichTextBox87);
            this.TabPage8.Controls.Add(this.RichTextBox88);
            this.TabPage8.Location = new Point(54, 4);
            this.TabPage8.Name = "TabPage8";
            this.TabPage8.Size = new Size(201, 457);
            this.TabPage8.TabIndex = 7;
            this.TabPage8.Text = "8";
            this.TabPage8.UseVisualStyleBackColor = true;
            // 
            // RichTextBox78
            // 
            this.RichTextBox78.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox78.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox78.Location = new Point(7, 416);
            this.RichTextBox78.Name = "RichTextBox78";
            this.RichTextBox78.ReadOnly = true;
            this.RichTextBox78.Size = new Size(141, 35);
            this.RichTextBox78.TabIndex = 44;
            this.RichTextBox78.Text = "8 x 10 = 80";
            // 
            // RichTextBox79
            // 
            this.RichTextBox79.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox79.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox79.Location = new Point(7, 375);
            this.RichTextBox79.Name = "RichTextBox79";
            this.RichTextBox79.ReadOnly = true;
            this.RichTextBox79.Size = new Size(141, 35);
            this.RichTextBox79.TabIndex = 43;
            this.RichTextBox79.Text = "8 x 9 = 72";
            // 
            // RichTextBox80
            // 
            this.RichTextBox80.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox80.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox80.Location = new Point(7, 334);
            this.RichTextBox80.Name = "RichTextBox80";
            this.RichTextBox80.ReadOnly = true;
            this.RichTextBox80.Size = new Size(141, 35);
            this.RichTextBox80.TabIndex = 42;
            this.RichTextBox80.Text = "8 x 8 = 64";
            // 
            // RichTextBox81
            // 
            this.RichTextBox81.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox81.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox81.Location = new Point(7, 293);
            this.RichTextBox81.Name = "RichTextBox81";
            this.RichTextBox81.ReadOnly = true;
            this.RichTextBox81.Size = new Size(141, 35);
            this.RichTextBox81.TabIndex = 41;
            this.RichTextBox81.Text = "8 x 7 = 56";
            // 
            // RichTextBox82
            // 
            this.RichTextBox82.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox82.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox82.Location = new Point(7, 252);
            this.RichTextBox82.Name = "RichTextBox82";
            this.RichTextBox82.ReadOnly = true;
            this.RichTextBox82.Size = new Size(141, 35);
            this.RichTextBox82.TabIndex = 40;
            this.RichTextBox82.Text = "8 x 6 = 48";
            // 
            // RichTextBox83
            // 
            this.RichTextBox83.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox83.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox83.Location = new Point(7, 211);
            this.RichTextBox83.Name = "RichTextBox83";
            this.RichTextBox83.ReadOnly = true;
            this.RichTextBox83.Size = new Size(141, 35);
            this.RichTextBox83.TabIndex = 39;
            this.RichTextBox83.Text = "8 x 5 = 40";
            // 
            // RichTextBox84
            // 
            this.RichTextBox84.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox84.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox84.Location = new Point(7, 170);
            this.RichTextBox84.Name = "RichTextBox84";
            this.RichTextBox84.ReadOnly = true;
            this.RichTextBox84.Size = new Size(141, 35);
            this.RichTextBox84.TabIndex = 38;
            this.RichTextBox84.Text = "8 x 4 = 32";
            // 
            // RichTextBox85
            // 
            this.RichTextBox85.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox85.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox85.Location = new Point(7, 129);
            this.RichTextBox85.Name = "RichTextBox85";
            this.RichTextBox85.ReadOnly = true;
            this.RichTextBox85.Size = new Size(141, 35);
            this.RichTextBox85.TabIndex = 37;
            this.RichTextBox85.Text = "8 x 3 = 24";
            // 
            // RichTextBox86
            // 
            this.RichTextBox86.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox86.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox86.Location = new Point(7, 88);
            this.RichTextBox86.Name = "RichTextBox86";
            this.RichTextBox86.ReadOnly = true;
            this.RichTextBox86.Size = new Size(141, 35);
            this.RichTextBox86.TabIndex = 36;
            this.RichTextBox86.Text = "8 x 2 = 16";
            // 
            // RichTextBox87
            // 
            this.RichTextBox87.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox87.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox87.Location = new Point(7, 47);
            this.RichTextBox87.Name = "RichTextBox87";
            this.RichTextBox87.ReadOnly = true;
            this.RichTextBox87.Size = new Size(141, 35);
            this.RichTextBox87.TabIndex = 35;
            this.RichTextBox87.Text = "8 x 1 = 8";
            // 
            // RichTextBox88
            // 
            this.RichTextBox88.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox88.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox88.Location = new Point(7, 6);
            this.RichTextBox88.Name = "RichTextBox88";
            this.RichTextBox88.ReadOnly = true;
            this.RichTextBox88.Size = new Size(141, 35);
            this.RichTextBox88.TabIndex = 34;
            this.RichTextBox88.Text = "8 x 0 = 0";
            // 
            // TabPage9
            // 
            this.TabPage9.Controls.Add(this.RichTextBox89);
            this.TabPage9.Controls.Add(this.RichTextBox90);
            this.TabPage9.Controls.Add(this.RichTextBox91);
            this.TabPage9.Controls.Add(this.RichTextBox92);
            this.TabPage9.Controls.Add(this.RichTextBox93);
            this.TabPage9.Controls.Add(this.RichTextBox94);
            this.TabPage9.Controls.Add(this.RichTextBox95);
            this.TabPage9.Controls.Add(this.RichTextBox96);
            this.TabPage9.Controls.Add(this.RichTextBox97);
            this.TabPage9.Controls.Add(this.RichTextBox98);
            this.TabPage9.Controls.Add(this.RichTextBox99);
            this.TabPage9.Location = new Point(54, 4);
            this.TabPage9.Name = "TabPage9";
            this.TabPage9.Size = new Size(201, 457);
            this.TabPage9.TabIndex = 8;
            this.TabPage9.Text = "9";
            this.TabPage9.UseVisualStyleBackColor = true;
            // 
            // RichTextBox89
            // 
            this.RichTextBox89.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox89.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox89.Location = new Point(7, 416);
            this.RichTextBox89.Name = "RichTextBox89";
            this.RichTextBox89.ReadOnly = true;
            this.RichTextBox89.Size = new Size(141, 35);
            this.RichTextBox89.TabIndex = 44;
            this.RichTextBox89.Text = "9 x 10 = 90";
            // 
            // RichTextBox90
            // 
            this.RichTextBox90.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox90.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox90.Location = new Point(7, 375);
            this.RichTextBox90.Name = "RichTextBox90";
            this.RichTextBox90.ReadOnly = true;
            this.RichTextBox90.Size = new Size(141, 35);
            this.RichTextBox90.TabIndex = 43;
            this.RichTextBox90.Text = "9 x 9 = 81";
            // 
            // RichTextBox91
            // 
            this.RichTextBox91.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox91.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox91.Location = new Point(7, 334);
            this.RichTextBox91.Name = "RichTextBox91";
            this.RichTextBox91.ReadOnly = true;
            this.RichTextBox91.Size = new Size(141, 35);
            this.RichTextBox91.TabIndex = 42;
            this.RichTextBox91.Text = "9 x 8 = 72";
            // 
            // RichTextBox92
            // 
            this.RichTextBox92.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox92.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox92.Location = new Point(7, 293);
            this.RichTextBox92.Name = "RichTextBox92";
            this.RichTextBox92.ReadOnly = true;
            this.RichTextBox92.Size = new Size(141, 35);
            this.RichTextBox92.TabIndex = 41;
            this.RichTextBox92.Text = "9 x 7 = 63";
            // 
            // RichTextBox93
            // 
            this.RichTextBox93.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox93.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox93.Location = new Point(7, 252);
            this.RichTextBox93.Name = "RichTextBox93";
            this.RichTextBox93.ReadOnly = true;
            this.RichTextBox93.Size = new Size(141, 35);
            this.RichTextBox93.TabIndex = 40;
            this.RichTextBox93.Text = "9 x 6 = 54";
            // 
            // RichTextBox94
            // 
            this.RichTextBox94.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox94.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox94.Location = new Point(7, 211);
            this.RichTextBox94.Name = "RichTextBox94";
            this.RichTextBox94.ReadOnly = true;
            this.RichTextBox94.Size = new Size(141, 35);
            this.RichTextBox94.TabIndex = 39;
            this.RichTextBox94.Text = "9 x 5 = 45";
            // 
            // RichTextBox95
            // 
            this.RichTextBox95.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox95.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox95.Location = new Point(7, 170);
            this.RichTextBox95.Name = "RichTextBox95";
            this.RichTextBox95.ReadOnly = true;
            this.RichTextBox95.Size = new Size(141, 35);
            this.RichTextBox95.TabIndex = 38;
            this.RichTextBox95.Text = "9 x 4 = 36";
            // 
            // RichTextBox96
            // 
            this.RichTextBox96.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox96.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox96.Location = new Point(7, 129);
            this.RichTextBox96.Name = "RichTextBox96";
            this.RichTextBox96.ReadOnly = true;
            this.RichTextBox96.Size = new Size(141, 35);
            this.RichTextBox96.TabIndex = 37;
            this.RichTextBox96.Text = "9 x 3 = 27";
            // 
            // RichTextBox97
            // 
            this.RichTextBox97.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox97.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox97.Location = new Point(7, 88);
            this.RichTextBox97.Name = "RichTextBox97";
            this.RichTextBox97.ReadOnly = true;
            this.RichTextBox97.Size = new Size(141, 35);
            this.RichTextBox97.TabIndex = 36;
            this.RichTextBox97.Text = "9 x 2 = 18";
            // 
            // RichTextBox98
            // 
            this.RichTextBox98.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox98.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox98.Location = new Point(7, 47);
            this.RichTextBox98.Name = "RichTextBox98";
            this.RichTextBox98.ReadOnly = true;
            this.RichTextBox98.Size = new Size(141, 35);
            this.RichTextBox98.TabIndex = 35;
            this.RichTextBox98.Text = "9 x 1 = 9";
            // 
            // RichTextBox99
            // 
            this.RichTextBox99.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox99.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox99.Location = new Point(7, 6);
            this.RichTextBox99.Name = "RichTextBox99";
            this.RichTextBox99.ReadOnly = true;
            this.RichTextBox99.Size = new Size(141, 35);
            this.RichTextBox99.TabIndex = 34;
            this.RichTextBox99.Text = "9 x 0 = 0";
            // 
            // TabPage10
            // 
            this.TabPage10.Controls.Add(this.RichTextBox100);
            this.TabPage10.Controls.Add(this.RichTextBox101);
            this.TabPage10.Controls.Add(this.RichTextBox102);
            this.TabPage10.Controls.Add(this.RichTextBox103);
            this.TabPage10.Controls.Add(this.RichTextBox104);
            this.TabPage10.Controls.Add(this.RichTextBox105);
            this.TabPage10.Controls.Add(this.RichTextBox106);
            this.TabPage10.Controls.Add(this.RichTextBox107);
            this.TabPage10.Controls.Add(this.RichTextBox108);
            this.TabPage10.Controls.Add(this.RichTextBox109);
            this.TabPage10.Controls.Add(this.RichTextBox110);
            this.TabPage10.Location = new Point(54, 4);
            this.TabPage10.Name = "TabPage10";
            this.TabPage10.Size = new Size(201, 457);
            this.TabPage10.TabIndex = 9;
            this.TabPage10.Text = "10";
            this.TabPage10.UseVisualStyleBackColor = true;
            // 
            // RichTextBox100
            // 
            this.RichTextBox100.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox100.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox100.Location = new Point(7, 416);
            this.RichTextBox100.Name = "RichTextBox100";
            this.RichTextBox100.ReadOnly = true;
            this.RichTextBox100.Size = new Size(171, 35);
            this.RichTextBox100.TabIndex = 44;
            this.RichTextBox100.Text = "10 x 10 = 100";
            // 
            // RichTextBox101
            // 
            this.RichTextBox101.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox101.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox101.Location = new Point(7, 375);
            this.RichTextBox101.Name = "RichTextBox101";
            this.RichTextBox101.ReadOnly = true;
            this.RichTextBox101.Size = new Size(141, 35);
            this.RichTextBox101.TabIndex = 43;
            this.RichTextBox101.Text = "10 x 9 = 90";
            // 
            // RichTextBox102
            // 
            this.RichTextBox102.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox102.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox102.Location = new Point(7, 334);
            this.RichTextBox102.Name = "RichTextBox102";
            this.RichTextBox102.ReadOnly = true;
            this.RichTextBox102.Size = new Size(141, 35);
            this.RichTextBox102.TabIndex = 42;
            this.RichTextBox102.Text = "10 x 8 = 80";
            // 
            // RichTextBox103
            // 
            this.RichTextBox103.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox103.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox103.Location = new Point(7, 293);
            this.RichTextBox103.Name = "RichTextBox103";
            this.RichTextBox103.ReadOnly = true;
            this.RichTextBox103.Size = new Size(141, 35);
            this.RichTextBox103.TabIndex = 41;
            this.RichTextBox103.Text = "10 x 7 = 70";
            // 
            // RichTextBox104
            // 
            this.RichTextBox104.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox104.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox104.Location = new Point(7, 252);
            this.RichTextBox104.Name = "RichTextBox104";
            this.RichTextBox104.ReadOnly = true;
            this.RichTextBox104.Size = new Size(141, 35);
            this.RichTextBox104.TabIndex = 40;
            this.RichTextBox104.Text = "10 x 6 = 60";
            // 
            // RichTextBox105
            // 
            this.RichTextBox105.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox105.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox105.Location = new Point(7, 211);
            this.RichTextBox105.Name = "RichTextBox105";
            this.RichTextBox105.ReadOnly = true;
            this.RichTextBox105.Size = new Size(141, 35);
            this.RichTextBox105.TabIndex = 39;
            this.RichTextBox105.Text = "10 x 5 = 50";
            // 
            // RichTextBox106
            // 
            this.RichTextBox106.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox106.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox106.Location = new Point(7, 170);
            this.RichTextBox106.Name = "RichTextBox106";
            this.RichTextBox106.ReadOnly = true;
            this.RichTextBox106.Size = new Size(141, 35);
            this.RichTextBox106.TabIndex = 38;
            this.RichTextBox106.Text = "10 x 4 = 40";
            // 
            // RichTextBox107
            // 
            this.RichTextBox107.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox107.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox107.Location = new Point(7, 129);
            this.RichTextBox107.Name = "RichTextBox107";
            this.RichTextBox107.ReadOnly = true;
            this.RichTextBox107.Size = new Size(141, 35);
            this.RichTextBox107.TabIndex = 37;
            this.RichTextBox107.Text = "10 x 3 = 30";
            // 
            // RichTextBox108
            // 
            this.RichTextBox108.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox108.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox108.Location = new Point(7, 88);
            this.RichTextBox108.Name = "RichTextBox108";
            this.RichTextBox108.ReadOnly = true;
            this.RichTextBox108.Size = new Size(141, 35);
            this.RichTextBox108.TabIndex = 36;
            this.RichTextBox108.Text = "10 x 2 = 20";
            // 
            // RichTextBox109
            // 
            this.RichTextBox109.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox109.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox109.Location = new Point(7, 47);
            this.RichTextBox109.Name = "RichTextBox109";
            this.RichTextBox109.ReadOnly = true;
            this.RichTextBox109.Size = new Size(141, 35);
            this.RichTextBox109.TabIndex = 35;
            this.RichTextBox109.Text = "10 x 1 = 10";
            // 
            // RichTextBox110
            // 
            this.RichTextBox110.Font = new System.Drawing.Font("Arial", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.RichTextBox110.ForeColor = System.Drawing.Color.Blue;
            this.RichTextBox110.Location = new Point(7, 6);
            this.RichTextBox110.Name = "RichTextBox110";
            this.RichTextBox110.ReadOnly = true;
            this.RichTextBox110.Size = new Size(141, 35);
            this.RichTextBox110.TabIndex = 34;
            this.RichTextBox110.Text = "10 x 0 = 0";
            // 
            // Button1
            // 
            this.Button1.Font = new System.Drawing.Font("Arial", 12f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.Button1.Location = new Point(73, 12);
            this.Button1.Name = "Button1";
            this.Button1.Size = new Size(53, 32);
            this.Button1.TabIndex = 1;
            this.Button1.Text = "Lire";
            this.Button1.UseVisualStyleBackColor = true;
            // 
            // Button2
            // 
            this.Button2.Font = new System.Drawing.Font("Arial", 12f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            this.Button2.Location = new Point(161, 12);
            this.Button2.Name = "Button2";
            this.Button2.Size = new Size(53, 32);
            this.Button2.TabIndex = 2;
            this.Button2.Text = "Stop";
            this.Button2.UseVisualStyleBackColor = true;
            // 
            // PictureBox1
            // 
            this.PictureBox1.Image = (Image)resources.GetObject("PictureBox1.Image");
            this.PictureBox1.Location = new Point(15, 5);
            this.PictureBox1.Name = "PictureBox1";
            this.PictureBox1.Size = new Size(40, 40);
            this.PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage;
            this.PictureBox1.TabIndex = 3;
            this.PictureBox1.TabStop = false;
            // 
            // tablesMultiplication
            // 
            this.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(283, 519);
            this.Controls.Add(this.PictureBox1);
            this.Controls.Add(this.Button2);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.TabControl1);
            this.Icon = (Icon)resources.GetObject("$this.Icon");
            this.Name = "TablesMultiplication";
            this.Text = "Tables Multiplication";
            this.TopMost = true;
            this.TabControl1.ResumeLayout(false);
            this.TabPage1.ResumeLayout(false);
            this.TabPage2.ResumeLayout(false);
            this.TabPage3.ResumeLayout(false);
            this.TabPage4.ResumeLayout(false);
            this.TabPage5.ResumeLayout(false);
            this.TabPage6.ResumeLayout(false);
            this.TabPage7.ResumeLayout(false);
            this.TabPage8.ResumeLayout(false);
            this.TabPage9.ResumeLayout(false);
            this.TabPage10.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)this.PictureBox1).EndInit();
            this.ResumeLayout(false);
        }

        /// <summary>
        /// Exposes the tab strip. Its setter keeps TabControl1_DrawItem attached to whichever
        /// TabControl is currently stored. TabControl1 uses TabDrawMode.OwnerDrawFixed, so without
        /// this subscription the tab headers would show no label text.
        /// </summary>
        internal virtual TabControl TabControl1
        {
            get
            {
                return _TabControl1;
            }

            // Synchronized locks on this form instance for the whole setter, so the unsubscribe,
            // assign and subscribe steps run as one unit per call.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate to the same method on the same instance compares equal to the
                // one added earlier, which is why the later -= can remove the earlier
                // subscription.
                DrawItemEventHandler DrawItemEventHandler = new DrawItemEventHandler(TabControl1_DrawItem);
                // On the first assignment from InitializeComponent the field is still null, so
                // there is nothing to unsubscribe.
                if (_TabControl1 != null)
                {
                    // Detaches the handler from the outgoing control, so a replaced TabControl no
                    // longer calls into this form.
                    _TabControl1.DrawItem -= DrawItemEventHandler;
                }

                // The field is updated between the two event steps, so the handler always ends up
                // on the stored instance only.
                _TabControl1 = value;
                if (_TabControl1 != null)
                {
                    // A null assignment just clears the field and leaves no subscription.
                    _TabControl1.DrawItem += DrawItemEventHandler;
                }
            }
        }

        /// <summary>
        /// Page whose tab label is "1" and whose SelectedIndex is 0, which Button1_Click maps to
        /// table1. From top to bottom it holds RichTextBox1 to RichTextBox10 (1 x 0 to 1 x 9) and
        /// then RichTextBox41 (1 x 10). The setter only stores the value, with no event wiring.
        /// </summary>
        internal virtual TabPage TabPage1
        {
            get
            {
                return _TabPage1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage1 = value;
            }
        }

        /// <summary>
        /// Page with tab label "2", at index 1, which maps to table2. Its rows run from
        /// RichTextBox20 (2 x 0) at the top down to RichTextBox11 (2 x 9), with RichTextBox42 (2 x
        /// 10) at the bottom, so the control numbers descend as the multiplier rises.
        /// </summary>
        internal virtual TabPage TabPage2
        {
            get
            {
                return _TabPage2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage2 = value;
            }
        }

        /// <summary>
        /// Page with tab label "3", at index 2, which maps to table3. Its rows run from
        /// RichTextBox30 (3 x 0) down to RichTextBox21 (3 x 9), followed by RichTextBox43 (3 x 10).
        /// </summary>
        internal virtual TabPage TabPage3
        {
            get
            {
                return _TabPage3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage3 = value;
            }
        }

        /// <summary>
        /// Page with tab label "4", at index 3, which maps to table4. Its rows run from
        /// RichTextBox40 (4 x 0) down to RichTextBox31 (4 x 9), followed by RichTextBox44 (4 x 10).
        /// </summary>
        internal virtual TabPage TabPage4
        {
            get
            {
                return _TabPage4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage4 = value;
            }
        }

        /// <summary>
        /// Page with tab label "5", at index 4, which maps to table5. Its rows run from
        /// RichTextBox55 (5 x 0) down to RichTextBox46 (5 x 9), with RichTextBox45 (5 x 10) at the
        /// bottom.
        /// </summary>
        internal virtual TabPage TabPage5
        {
            get
            {
                return _TabPage5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage5 = value;
            }
        }

        /// <summary>
        /// Page with tab label "6", at index 5, which maps to table6. Its rows run from
        /// RichTextBox66 (6 x 0) down to RichTextBox57 (6 x 9), with RichTextBox56 (6 x 10) at the
        /// bottom.
        /// </summary>
        internal virtual TabPage TabPage6
        {
            get
            {
                return _TabPage6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage6 = value;
            }
        }

        /// <summary>
        /// Page with tab label "7", at index 6, which maps to table7. Its rows run from
        /// RichTextBox77 (7 x 0) down to RichTextBox68 (7 x 9), with RichTextBox67 (7 x 10) at the
        /// bottom.
        /// </summary>
        internal virtual TabPage TabPage7
        {
            get
            {
                return _TabPage7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage7 = value;
            }
        }

        /// <summary>
        /// Page with tab label "8", at index 7, which maps to table8. Its rows run from
        /// RichTextBox88 (8 x 0) down to RichTextBox79 (8 x 9), with RichTextBox78 (8 x 10) at the
        /// bottom.
        /// </summary>
        internal virtual TabPage TabPage8
        {
            get
            {
                return _TabPage8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage8 = value;
            }
        }

        /// <summary>
        /// Page with tab label "9", at index 8, which maps to table9. Its rows run from
        /// RichTextBox99 (9 x 0) down to RichTextBox90 (9 x 9), with RichTextBox89 (9 x 10) at the
        /// bottom.
        /// </summary>
        internal virtual TabPage TabPage9
        {
            get
            {
                return _TabPage9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage9 = value;
            }
        }

        /// <summary>
        /// Page with tab label "10", at index 9, the last case in Button1_Click, which maps to
        /// table10. Its rows run from RichTextBox110 (10 x 0) down to RichTextBox101 (10 x 9), with
        /// RichTextBox100 (10 x 10) at the bottom.
        /// </summary>
        internal virtual TabPage TabPage10
        {
            get
            {
                return _TabPage10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

        /// <summary>
        /// Top row of page "1", text "1 x 0 = 0". This and every other RichTextBox property is a
        /// plain stored reference with no event wiring. Their coloring is applied from outside by
        /// TabControl1_DrawItem, which finds them by walking the page's Controls rather than
        /// through these properties.
        /// </summary>
        internal virtual RichTextBox RichTextBox1
        {
            get
            {
                return _RichTextBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox1 = value;
            }
        }

        /// <summary>
        /// Row "1 x 9 = 9" on page "1". The properties follow the designer's declaration order, not
        /// the row order on screen, so look up a row by its Text in InitializeComponent rather than
        /// by its number.
        /// </summary>
        internal virtual RichTextBox RichTextBox10
        {
            get
            {
                return _RichTextBox10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox10 = value;
            }
        }

        internal virtual RichTextBox RichTextBox9
        {
            get
            {
                return _RichTextBox9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox9 = value;
            }
        }

        internal virtual RichTextBox RichTextBox8
        {
            get
            {
                return _RichTextBox8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox8 = value;
            }
        }

        internal virtual RichTextBox RichTextBox7
        {
            get
            {
                return _RichTextBox7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox7 = value;
            }
        }

        internal virtual RichTextBox RichTextBox6
        {
            get
            {
                return _RichTextBox6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox6 = value;
            }
        }

        internal virtual RichTextBox RichTextBox5
        {
            get
            {
                return _RichTextBox5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox5 = value;
            }
        }

        internal virtual RichTextBox RichTextBox4
        {
            get
            {
                return _RichTextBox4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox4 = value;
            }
        }

        internal virtual RichTextBox RichTextBox3
        {
            get
            {
                return _RichTextBox3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox3 = value;
            }
        }

        internal virtual RichTextBox RichTextBox2
        {
            get
            {
                return _RichTextBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox2 = value;
            }
        }

        /// <summary>
        /// Row "2 x 9 = 18", the lowest of the descending RichTextBox20 to RichTextBox11 run on
        /// page "2". Its "18" is the kind of two-character token whose first digit DrawItem paints
        /// red.
        /// </summary>
        internal virtual RichTextBox RichTextBox11
        {
            get
            {
                return _RichTextBox11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox11 = value;
            }
        }

        internal virtual RichTextBox RichTextBox12
        {
            get
            {
                return _RichTextBox12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox12 = value;
            }
        }

        internal virtual RichTextBox RichTextBox13
        {
            get
            {
                return _RichTextBox13;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox13 = value;
            }
        }

        internal virtual RichTextBox RichTextBox14
        {
            get
            {
                return _RichTextBox14;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox14 = value;
            }
        }

        internal virtual RichTextBox RichTextBox15
        {
            get
            {
                return _RichTextBox15;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox15 = value;
            }
        }

        internal virtual RichTextBox RichTextBox16
        {
            get
            {
                return _RichTextBox16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox16 = value;
            }
        }

        internal virtual RichTextBox RichTextBox17
        {
            get
            {
                return _RichTextBox17;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox17 = value;
            }
        }

        internal virtual RichTextBox RichTextBox18
        {
            get
            {
                return _RichTextBox18;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox18 = value;
            }
        }

        internal virtual RichTextBox RichTextBox19
        {
            get
            {
                return _RichTextBox19;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox19 = value;
            }
        }

        internal virtual RichTextBox RichTextBox20
        {
            get
            {
                return _RichTextBox20;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox20 = value;
            }
        }

        /// <summary>
        /// Bottom row of page "1", "1 x 10 = 10". It sits at x 6 rather than 7 and was declared out
        /// of sequence with its page's other rows, like RichTextBox42 to RichTextBox44.
        /// </summary>
        internal virtual RichTextBox RichTextBox41
        {
            get
            {
                return _RichTextBox41;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox41 = value;
            }
        }

        internal virtual RichTextBox RichTextBox42
        {
            get
            {
                return _RichTextBox42;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox42 = value;
            }
        }

        internal virtual RichTextBox RichTextBox43
        {
            get
            {
                return _RichTextBox43;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox43 = value;
            }
        }

        internal virtual RichTextBox RichTextBox21
        {
            get
            {
                return _RichTextBox21;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox21 = value;
            }
        }

        internal virtual RichTextBox RichTextBox22
        {
            get
            {
                return _RichTextBox22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox22 = value;
            }
        }

        internal virtual RichTextBox RichTextBox23
        {
            get
            {
                return _RichTextBox23;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox23 = value;
            }
        }

        internal virtual RichTextBox RichTextBox24
        {
            get
            {
                return _RichTextBox24;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox24 = value;
            }
        }

        internal virtual RichTextBox RichTextBox25
        {
            get
            {
                return _RichTextBox25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox25 = value;
            }
        }

        internal virtual RichTextBox RichTextBox26
        {
            get
            {
                return _RichTextBox26;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox26 = value;
            }
        }

        internal virtual RichTextBox RichTextBox27
        {
            get
            {
                return _RichTextBox27;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox27 = value;
            }
        }

        internal virtual RichTextBox RichTextBox28
        {
            get
            {
                return _RichTextBox28;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox28 = value;
            }
        }

        internal virtual RichTextBox RichTextBox29
        {
            get
            {
                return _RichTextBox29;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox29 = value;
            }
        }

        internal virtual RichTextBox RichTextBox30
        {
            get
            {
                return _RichTextBox30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox30 = value;
            }
        }

        internal virtual RichTextBox RichTextBox44
        {
            get
            {
                return _RichTextBox44;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox44 = value;
            }
        }

        internal virtual RichTextBox RichTextBox31
        {
            get
            {
                return _RichTextBox31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox31 = value;
            }
        }

        internal virtual RichTextBox RichTextBox32
        {
            get
            {
                return _RichTextBox32;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox32 = value;
            }
        }

        internal virtual RichTextBox RichTextBox33
        {
            get
            {
                return _RichTextBox33;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox33 = value;
            }
        }

        internal virtual RichTextBox RichTextBox34
        {
            get
            {
                return _RichTextBox34;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox34 = value;
            }
        }

        internal virtual RichTextBox RichTextBox35
        {
            get
            {
                return _RichTextBox35;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox35 = value;
            }
        }

        internal virtual RichTextBox RichTextBox36
        {
            get
            {
                return _RichTextBox36;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox36 = value;
            }
        }

        internal virtual RichTextBox RichTextBox37
        {
            get
            {
                return _RichTextBox37;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox37 = value;
            }
        }

        internal virtual RichTextBox RichTextBox38
        {
            get
            {
                return _RichTextBox38;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox38 = value;
            }
        }

        internal virtual RichTextBox RichTextBox39
        {
            get
            {
                return _RichTextBox39;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox39 = value;
            }
        }

        internal virtual RichTextBox RichTextBox40
        {
            get
            {
                return _RichTextBox40;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox40 = value;
            }
        }

        /// <summary>
        /// Bottom row of page "5", "5 x 10 = 50". From page "5" onward, each page's x 10 row has
        /// the lowest number of its group.
        /// </summary>
        internal virtual RichTextBox RichTextBox45
        {
            get
            {
                return _RichTextBox45;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox45 = value;
            }
        }

        internal virtual RichTextBox RichTextBox46
        {
            get
            {
                return _RichTextBox46;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox46 = value;
            }
        }

        internal virtual RichTextBox RichTextBox47
        {
            get
            {
                return _RichTextBox47;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox47 = value;
            }
        }

        internal virtual RichTextBox RichTextBox48
        {
            get
            {
                return _RichTextBox48;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox48 = value;
            }
        }

        internal virtual RichTextBox RichTextBox49
        {
            get
            {
                return _RichTextBox49;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox49 = value;
            }
        }

        internal virtual RichTextBox RichTextBox50
        {
            get
            {
                return _RichTextBox50;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox50 = value;
            }
        }

        internal virtual RichTextBox RichTextBox51
        {
            get
            {
                return _RichTextBox51;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox51 = value;
            }
        }

        internal virtual RichTextBox RichTextBox52
        {
            get
            {
                return _RichTextBox52;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox52 = value;
            }
        }

        internal virtual RichTextBox RichTextBox53
        {
            get
            {
                return _RichTextBox53;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox53 = value;
            }
        }

        internal virtual RichTextBox RichTextBox54
        {
            get
            {
                return _RichTextBox54;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox54 = value;
            }
        }

        internal virtual RichTextBox RichTextBox55
        {
            get
            {
                return _RichTextBox55;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox55 = value;
            }
        }

        internal virtual RichTextBox RichTextBox56
        {
            get
            {
                return _RichTextBox56;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox56 = value;
            }
        }

        internal virtual RichTextBox RichTextBox57
        {
            get
            {
                return _RichTextBox57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox57 = value;
            }
        }

        internal virtual RichTextBox RichTextBox58
        {
            get
            {
                return _RichTextBox58;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox58 = value;
            }
        }

        internal virtual RichTextBox RichTextBox59
        {
            get
            {
                return _RichTextBox59;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox59 = value;
            }
        }

        internal virtual RichTextBox RichTextBox60
        {
            get
            {
                return _RichTextBox60;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox60 = value;
            }
        }

        internal virtual RichTextBox RichTextBox61
        {
            get
            {
                return _RichTextBox61;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox61 = value;
            }
        }

        internal virtual RichTextBox RichTextBox62
        {
            get
            {
                return _RichTextBox62;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox62 = value;
            }
        }

        internal virtual RichTextBox RichTextBox63
        {
            get
            {
                return _RichTextBox63;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox63 = value;
            }
        }

        internal virtual RichTextBox RichTextBox64
        {
            get
            {
                return _RichTextBox64;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox64 = value;
            }
        }

        internal virtual RichTextBox RichTextBox65
        {
            get
            {
                return _RichTextBox65;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox65 = value;
            }
        }

        internal virtual RichTextBox RichTextBox66
        {
            get
            {
                return _RichTextBox66;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox66 = value;
            }
        }

        internal virtual RichTextBox RichTextBox67
        {
            get
            {
                return _RichTextBox67;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox67 = value;
            }
        }

        internal virtual RichTextBox RichTextBox68
        {
            get
            {
                return _RichTextBox68;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox68 = value;
            }
        }

        internal virtual RichTextBox RichTextBox69
        {
            get
            {
                return _RichTextBox69;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox69 = value;
            }
        }

        internal virtual RichTextBox RichTextBox70
        {
            get
            {
                return _RichTextBox70;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox70 = value;
            }
        }

        internal virtual RichTextBox RichTextBox71
        {
            get
            {
                return _RichTextBox71;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox71 = value;
            }
        }

        internal virtual RichTextBox RichTextBox72
        {
            get
            {
                return _RichTextBox72;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox72 = value;
            }
        }

        internal virtual RichTextBox RichTextBox73
        {
            get
            {
                return _RichTextBox73;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox73 = value;
            }
        }

        internal virtual RichTextBox RichTextBox74
        {
            get
            {
                return _RichTextBox74;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox74 = value;
            }
        }

        internal virtual RichTextBox RichTextBox75
        {
            get
            {
                return _RichTextBox75;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox75 = value;
            }
        }

        internal virtual RichTextBox RichTextBox76
        {
            get
            {
                return _RichTextBox76;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox76 = value;
            }
        }

        internal virtual RichTextBox RichTextBox77
        {
            get
            {
                return _RichTextBox77;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox77 = value;
            }
        }

        internal virtual RichTextBox RichTextBox78
        {
            get
            {
                return _RichTextBox78;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox78 = value;
            }
        }

        internal virtual RichTextBox RichTextBox79
        {
            get
            {
                return _RichTextBox79;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox79 = value;
            }
        }

        internal virtual RichTextBox RichTextBox80
        {
            get
            {
                return _RichTextBox80;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox80 = value;
            }
        }

        internal virtual RichTextBox RichTextBox81
        {
            get
            {
                return _RichTextBox81;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox81 = value;
            }
        }

        internal virtual RichTextBox RichTextBox82
        {
            get
            {
                return _RichTextBox82;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox82 = value;
            }
        }

        internal virtual RichTextBox RichTextBox83
        {
            get
            {
                return _RichTextBox83;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox83 = value;
            }
        }

        internal virtual RichTextBox RichTextBox84
        {
            get
            {
                return _RichTextBox84;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox84 = value;
            }
        }

        internal virtual RichTextBox RichTextBox85
        {
            get
            {
                return _RichTextBox85;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox85 = value;
            }
        }

        internal virtual RichTextBox RichTextBox86
        {
            get
            {
                return _RichTextBox86;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox86 = value;
            }
        }

        internal virtual RichTextBox RichTextBox87
        {
            get
            {
                return _RichTextBox87;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox87 = value;
            }
        }

        internal virtual RichTextBox RichTextBox88
        {
            get
            {
                return _RichTextBox88;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox88 = value;
            }
        }

        internal virtual RichTextBox RichTextBox89
        {
            get
            {
                return _RichTextBox89;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox89 = value;
            }
        }

        internal virtual RichTextBox RichTextBox90
        {
            get
            {
                return _RichTextBox90;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox90 = value;
            }
        }

        internal virtual RichTextBox RichTextBox91
        {
            get
            {
                return _RichTextBox91;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox91 = value;
            }
        }

        internal virtual RichTextBox RichTextBox92
        {
            get
            {
                return _RichTextBox92;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox92 = value;
            }
        }

        internal virtual RichTextBox RichTextBox93
        {
            get
            {
                return _RichTextBox93;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox93 = value;
            }
        }

        internal virtual RichTextBox RichTextBox94
        {
            get
            {
                return _RichTextBox94;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox94 = value;
            }
        }

        internal virtual RichTextBox RichTextBox95
        {
            get
            {
                return _RichTextBox95;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox95 = value;
            }
        }

        internal virtual RichTextBox RichTextBox96
        {
            get
            {
                return _RichTextBox96;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox96 = value;
            }
        }

        internal virtual RichTextBox RichTextBox97
        {
            get
            {
                return _RichTextBox97;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox97 = value;
            }
        }

        internal virtual RichTextBox RichTextBox98
        {
            get
            {
                return _RichTextBox98;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox98 = value;
            }
        }

        internal virtual RichTextBox RichTextBox99
        {
            get
            {
                return _RichTextBox99;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox99 = value;
            }
        }

        /// <summary>
        /// Bottom row of page "10", "10 x 10 = 100". It is the only row 171 pixels wide instead of
        /// 141, to fit the longest text. Its "100" is the only three-character token shown, the one
        /// that takes the green-then-red branch in DrawItem.
        /// </summary>
        internal virtual RichTextBox RichTextBox100
        {
            get
            {
                return _RichTextBox100;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox100 = value;
            }
        }

        internal virtual RichTextBox RichTextBox101
        {
            get
            {
                return _RichTextBox101;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox101 = value;
            }
        }

        internal virtual RichTextBox RichTextBox102
        {
            get
            {
                return _RichTextBox102;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox102 = value;
            }
        }

        internal virtual RichTextBox RichTextBox103
        {
            get
            {
                return _RichTextBox103;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox103 = value;
            }
        }

        internal virtual RichTextBox RichTextBox104
        {
            get
            {
                return _RichTextBox104;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox104 = value;
            }
        }

        internal virtual RichTextBox RichTextBox105
        {
            get
            {
                return _RichTextBox105;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox105 = value;
            }
        }

        internal virtual RichTextBox RichTextBox106
        {
            get
            {
                return _RichTextBox106;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox106 = value;
            }
        }

        internal virtual RichTextBox RichTextBox107
        {
            get
            {
                return _RichTextBox107;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox107 = value;
            }
        }

        internal virtual RichTextBox RichTextBox108
        {
            get
            {
                return _RichTextBox108;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox108 = value;
            }
        }

        internal virtual RichTextBox RichTextBox109
        {
            get
            {
                return _RichTextBox109;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox109 = value;
            }
        }

        internal virtual RichTextBox RichTextBox110
        {
            get
            {
                return _RichTextBox110;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _RichTextBox110 = value;
            }
        }

        /// <summary>
        /// The button labelled "Lire". Its setter moves the Button1_Click subscription to the
        /// stored instance, using the same equal-delegate removal as the TabControl1 setter.
        /// </summary>
        internal virtual Button Button1
        {
            get
            {
                return _Button1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // An equal delegate is rebuilt here so that -= can find the one added by the
                // previous assignment.
                EventHandler EventHandler = new EventHandler(Button1_Click);
                if (_Button1 != null)
                {
                    // Keeps a replaced button from still starting speech on this form.
                    _Button1.Click -= EventHandler;
                }

                // Stored before subscribing, so a null value leaves the field empty and nothing
                // attached.
                _Button1 = value;
                if (_Button1 != null)
                {
                    // Only this subscription makes a click reach Button1_Click.
                    _Button1.Click += EventHandler;
                }
            }
        }

        /// <summary>
        /// The button labelled "Stop". Its setter keeps Button2_Click, which cancels queued speech,
        /// attached to the current instance.
        /// </summary>
        internal virtual Button Button2
        {
            get
            {
                return _Button2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Equal-delegate construction, used for the removal below.
                EventHandler EventHandler = new EventHandler(Button2_Click);
                if (_Button2 != null)
                {
                    // Detaches the cancel handler from the outgoing button.
                    _Button2.Click -= EventHandler;
                }

                // Replaces the stored button before any new subscription.
                _Button2 = value;
                if (_Button2 != null)
                {
                    // Attaches the cancel handler only when a real button was assigned.
                    _Button2.Click += EventHandler;
                }
            }
        }

        /// <summary>
        /// The 40 by 40 image at the top left. Its setter keeps PictureBox1_Click attached, so
        /// clicking the image opens the about window.
        /// </summary>
        internal virtual PictureBox PictureBox1
        {
            get
            {
                return _PictureBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Equal delegate used for both the removal and the addition below.
                EventHandler EventHandler = new EventHandler(PictureBox1_Click);
                if (_PictureBox1 != null)
                {
                    // Detaches the handler from the picture being replaced.
                    _PictureBox1.Click -= EventHandler;
                }

                // Stores the new picture box, which may be null.
                _PictureBox1 = value;
                if (_PictureBox1 != null)
                {
                    // Subscribes only a non-null picture box.
                    _PictureBox1.Click += EventHandler;
                }
            }
        }

        // Accessed through the property and can be overridden

        private TabControl _TabControl1;

        // Accessed through the property and can be overridden

        private TabPage _TabPage1;

        // Accessed through the property and can be overridden

        private TabPage _TabPage2;

        // Accessed through the property and can be overridden

        private TabPage _TabPage3;

        // Accessed through the property and can be overridden

        private TabPage _TabPage4;

        // Accessed through the property and can be overridden

        private TabPage _TabPage5;

        // Accessed through the property and can be overridden

        private TabPage _TabPage6;

        // Accessed through the property and can be overridden

        private TabPage _TabPage7;

        // Accessed through the property and can be overridden

        private TabPage _TabPage8;

        // Accessed through the property and can be overridden

        private TabPage _TabPage9;

        // Accessed through the property and can be overridden

        private TabPage _TabPage10;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox1;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox10;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox9;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox8;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox7;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox6;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox5;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox4;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox3;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox2;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox11;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox12;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox13;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox14;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox15;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox16;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox17;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox18;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox19;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox20;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox41;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox42;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox43;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox21;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox22;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox23;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox24;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox25;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox26;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox27;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox28;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox29;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox30;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox44;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox31;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox32;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox33;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox34;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox35;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox36;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox37;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox38;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox39;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox40;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox45;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox46;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox47;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox48;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox49;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox50;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox51;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox52;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox53;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox54;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox55;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox56;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox57;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox58;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox59;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox60;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox61;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox62;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox63;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox64;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox65;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox66;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox67;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox68;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox69;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox70;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox71;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox72;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox73;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox74;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox75;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox76;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox77;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox78;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox79;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox80;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox81;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox82;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox83;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox84;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox85;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox86;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox87;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox88;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox89;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox90;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox91;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox92;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox93;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox94;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox95;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox96;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox97;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox98;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox99;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox100;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox101;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox102;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox103;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox104;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox105;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox106;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox107;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox108;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox109;

        // Accessed through the property and can be overridden

        private RichTextBox _RichTextBox110;

        // Accessed through the property and can be overridden

        private Button _Button1;

        // Accessed through the property and can be overridden

        private Button _Button2;

        // Accessed through the property and can be overridden

        private PictureBox _PictureBox1;

        /// <summary>
        /// Set by TabControl1_DrawItem to the index of the tab header most recently painted.
        /// </summary>
        private int index1;
        /// <summary>
        /// Set by TabControl1_DrawItem to the TabControl that raised the paint event, which is
        /// TabControl1 in this form.
        /// </summary>
        private TabControl ctlTab;

        /// <summary>
        /// Owner-draw handler raised once per tab header whenever the strip repaints. It draws the
        /// header label itself, because OwnerDrawFixed suppresses the default text. It then
        /// recolors every RichTextBox on the page whose header is being drawn, so the coloring is
        /// reapplied on each repaint instead of being set once. Every row starts fully blue from
        /// its ForeColor. This pass turns the first "x" and "=" black, and in two-character numbers
        /// it paints the first character red. In three-character numbers it paints the first
        /// character green and the second red.
        /// </summary>
        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            // The sender cast assumes the event comes from a TabControl, which holds because only
            // the TabControl1 setter subscribes this handler.
            ctlTab = (TabControl)sender;

            int x, y;

            SizeF stringLength;
            // e.Index is the position of the header being drawn, so it also selects the matching
            // TabPage. For example, index 2 gives label "3".
            string label = ctlTab.TabPages[e.Index].Text;

            // Stored but not read by any shown code.
            index1 = e.Index;
            var gfx = e.Graphics;

            // Measuring with the strip's own font (Arial 14.25 bold) gives the text height needed
            // for vertical centering below.
            stringLength = gfx.MeasureString(label, ctlTab.Font);

            // A fixed 6-pixel inset from the header's left edge, with no horizontal centering.
            x = e.Bounds.Left + 6;

            // Centers the label vertically in the header rectangle. For example, with Bounds.Top
            // 4, Bounds.Height 40 and a measured height of 22, y = round(4 + 18 / 2) = 13.
            y = (int)Math.Round(e.Bounds.Top + (e.Bounds.Height - stringLength.Height) / 2f);

            // Draws the label in black using the strip font. The header background is left as the
            // system painted it.
            gfx.DrawString(label, ctlTab.Font, Brushes.Black, x, y);
            // Walks only the controls of the page whose header is being drawn. The other pages are
            // recolored when their own headers are painted in the same pass.
            foreach (Control c in ctlTab.TabPages[e.Index].Controls)
            {
                // Non-RichTextBox children are skipped. The pages shown here hold only RichTextBox
                // rows.
                if (c is RichTextBox)
                {
                    var rtb = (RichTextBox)c;
                    // The space is the only separator, so the token walk below assumes single
                    // spaces between the parts of a row.
                    char separateur = ' ';

                    // Find returns the character index of the first match or -1. Only the first
                    // "x" is recolored, which covers these rows since each has one.
                    int index = rtb.Find("x", RichTextBoxFinds.None);
                    // The guard keeps Select from being called with -1 when a row has no "x".
                    if (index >= 0)
                    {
                        // Selecting one character scopes the following SelectionColor change to
                        // just that character. This works on these ReadOnly boxes because it
                        // changes formatting, not text.
                        rtb.Select(index, 1);
                        // Black marks the multiplication sign apart from the blue digits.
                        rtb.SelectionColor = Color.Black;
                    }

                    // Same first-match search for the equals sign. For example, in "2 x 9 = 18" it
                    // returns 6.
                    index = rtb.Find("=", RichTextBoxFinds.None);
                    if (index >= 0)
                    {
                        rtb.Select(index, 1);
                        rtb.SelectionColor = Color.Black;
                    }

                    // For example, "2 x 9 = 18" splits into five tokens: "2", "x", "9", "=", "18".
                    string[] texte = rtb.Text.Split(separateur);
                    // Running estimate of the character index where the current token starts. It
                    // is advanced by token length plus one space instead of being found by search.
                    int len = 0;
                    {
                        // UBound of dimension 1 is the last index, Length - 1, so the loop below
                        // visits every token including the last.
                        var loopTo = Information.UBound(texte, 1);
                        for (int i = 0; i <= loopTo; i++)
                        {
                            // A two-character token has its first character painted red. In "2 x 9
                            // = 18", len is 8 when "18" is reached, and Select(8, 1) picks the
                            // "1". The two-digit multiplier of page "10" gets the same treatment,
                            // so the first "1" of "10" turns red.
                            if (Strings.Len(texte[i]) == 2)
                            {
                                // Uses the computed offset, not a search, so a repeated number
                                // such as the two "10"s in "10 x 10 = 100" is still handled per
                                // position.
                                rtb.Select(len, 1);
                                rtb.SelectionColor = Color.Red;
                                // Two characters plus the following space move the offset 3 places
                                // to the next token.
                                len += 3;
                            }
                            else if (Strings.Len(texte[i]) == 3)
                            {
                                // Three-character case, met only by the final "100" in "10 x 10 =
                                // 100". There len is 10, so Select(10, 1) paints the first "1"
                                // green and Select(11, 1) paints the first "0" red. The last "0"
                                // keeps its blue ForeColor.
                                rtb.Select(len, 1);
                                rtb.SelectionColor = Color.Green;
                                // The second character of the three-digit token gets red, matching
                                // the red of the first digit in two-digit numbers.
                                rtb.Select(len + 1, 1);
                                rtb.SelectionColor = Color.Red;
                                // Advances by 3. In the shown rows nothing follows the
                                // three-character token, so this value is never used afterwards.
                                len += 3;
                            }
                            else
                                len += 2;
                        }
                    }
                }
            }
        }


        /// <summary>
        /// Spoken text for tab index 0. Each product is a French phrase, "fois" meaning "times",
        /// and full stops separate the facts into sentences. This first table writes the multiplier
        /// as the words "une fois" rather than the digit 1. Its values must stay in step with the
        /// RichTextBox rows on page "1", since the two are kept separately.
        /// </summary>
        const string table1 = @"une fois 0 = 0. une fois 1 = 1. une fois 2 = 2. une fois 3 = 3. une fois 4 = 4. une fois 5 = 5. une fois 6 = 6. une fois 7 = 7. une fois 8 = 8. une fois 9 = 9. une fois 10 = 10";
        /// <summary>
        /// Spoken text for tab index 1. It covers 2 x 0 to 2 x 10, with the digit 2 as the
        /// multiplier, in the same phrase pattern as the other tables.
        /// </summary>
        const string table2 = @"2 fois 0 = 0. 2 fois 1 = 2. 2 fois 2 = 4. 2 fois 3 = 6. 2 fois 4 = 8. 2 fois 5 = 10. 2 fois 6 = 12. 2 fois 7 = 14. 2 fois 8 = 16. 2 fois 9 = 18. 2 fois 10 = 20";
        const string table3 = @"3 fois 0 = 0. 3 fois 1 = 3. 3 fois 2 = 6. 3 fois 3 = 9. 3 fois 4 = 12. 3 fois 5 = 15. 3 fois 6 = 18. 3 fois 7 = 21. 3 fois 8 = 24. 3 fois 9 = 27. 3 fois 10 = 30";
        const string table4 = @"4 fois 0 = 0. 4 fois 1 = 4. 4 fois 2 = 8. 4 fois 3 = 12. 4 fois 4 = 16. 4 fois 5 = 20. 4 fois 6 = 24. 4 fois 7 = 28. 4 fois 8 = 32. 4 fois 9 = 36. 4 fois 10 = 40";
        const string table5 = @"5 fois 0 = 0. 5 fois 1 = 5. 5 fois 2 = 10. 5 fois 3 = 15. 5 fois 4 = 20. 5 fois 5 = 25. 5 fois 6 = 30. 5 fois 7 = 35. 5 fois 8 = 40. 5 fois 9 = 45. 5 fois 10 = 50";
        const string table6 = @"6 fois 0 = 0. 6 fois 1 = 6. 6 fois 2 = 12. 6 fois 3 = 18. 6 fois 4 = 24. 6 fois 5 = 30. 6 fois 6 = 36. 6 fois 7 = 42. 6 fois 8 = 48. 6 fois 9 = 54. 6 fois 10 = 60";
        const string table7 = @"7 fois 0 = 0. 7 fois 1 = 7. 7 fois 2 = 14. 7 fois 3 = 21. 7 fois 4 = 28. 7 fois 5 = 35. 7 fois 6 = 42. 7 fois 7 = 49. 7 fois 8 = 56. 7 fois 9 = 63. 7 fois 10 = 70";
        const string table8 = @"8 fois 0 = 0. 8 fois 1 = 8. 8 fois 2 = 16. 8 fois 3 = 24. 8 fois 4 = 32. 8 fois 5 = 40. 8 fois 6 = 48. 8 fois 7 = 56. 8 fois 8 = 64. 8 fois 9 = 72. 8 fois 10 = 80";
        const string table9 = @"9 fois 0 = 0. 9 fois 1 = 9. 9 fois 2 = 18. 9 fois 3 = 27. 9 fois 4 = 36. 9 fois 5 = 45. 9 fois 6 = 54. 9 fois 7 = 63. 9 fois 8 = 72. 9 fois 9 = 81. 9 fois 10 = 90";
        /// <summary>
        /// Spoken text for tab index 9, the last case in Button1_Click. It covers 10 x 0 to 10 x
        /// 100's row, ending on "10 fois 10 = 100".
        /// </summary>
        const string table10 = @"10 fois 0 = 0. 10 fois 1 = 10. 10 fois 2 = 20. 10 fois 3 = 30. 10 fois 4 = 40. 10 fois 5 = 50. 10 fois 6 = 60. 10 fois 7 = 70. 10 fois 8 = 80. 10 fois 9 = 90. 10 fois 10 = 100";

        /// <summary>
        /// Created in the constructor and never replaced. It holds the rate, volume, voice and
        /// output settings that Button1_Click reapplies on every click, plus the queue of
        /// asynchronous prompts that Button2_Click empties.
        /// </summary>
        private Microsoft.Speech.Synthesis.SpeechSynthesizer speaker;
        /// <summary>
        /// Places the window against the left and bottom edges of the primary screen's working area
        /// once the form loads. TopMost, set in the designer, keeps it above other windows.
        /// </summary>
        private void TablesMultiplication_Load(object sender, EventArgs e)
        {
            // WorkingArea excludes the taskbar, so its Height is the usable vertical space.
            double hauteurEcran = Screen.PrimaryScreen.WorkingArea.Height;
            Left = 2;
            // Only the working-area height is used, not its Top. For example, a working area 1040
            // high and a form Height of 558 (519 client pixels plus borders and title) give Top =
            // 482. Math.Round only converts the double back to int, since both operands are whole
            // numbers.
            Top = (int)Math.Round(hauteurEcran - Height);
        }

        /// <summary>
        /// Reads the table of the currently selected tab aloud. It configures the shared
        /// synthesizer, selects a fixed French voice, then queues the matching text constant
        /// without waiting for speech to finish. A failure to select the voice or to queue the text
        /// ends in a message box instead of an exception.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            // The synthesizer's Rate runs from -10 to 10 with 0 as normal, so -2 reads slightly
            // slower than the default.
            speaker.Rate = -2;
            // 100 is the top of the 0 to 100 volume range.
            speaker.Volume = 100;
            // Full installed-voice name that SelectVoice must match exactly. It selects a French
            // voice, as the text constants are French.
            string Voix = "Microsoft Server Speech Text to Speech Voice (fr-FR, Hortense)";
            // Sent to the default audio device on every click, so speech follows the current
            // system output device.
            speaker.SetOutputToDefaultAudioDevice();
            // The try covers both the voice selection and the queuing, so any exception from
            // either lands in the same catch.
            try
            {
                // SelectVoice throws when no installed voice has this exact name, which the catch
                // below reports as the voice not being installed.
                speaker.SelectVoice(Voix);
                // SelectedIndex follows tab order, 0 to 9 for labels "1" to "10". A value of -1,
                // when no tab is selected, matches no case and nothing is spoken.
                switch (TabControl1.SelectedIndex)
                {
                    case 0:
                        {
                            // SpeakAsync returns immediately and queues the prompt. A second click
                            // while speaking queues another full reading after the current one
                            // instead of interrupting it.
                            speaker.SpeakAsync(table1);
                            break;
                        }

                    case 1:
                        {
                            // Index 1 is the page labelled "2".
                            speaker.SpeakAsync(table2);
                            break;
                        }

                    case 2:
                        {
                            // Index 2 is the page labelled "3".
                            speaker.SpeakAsync(table3);
                            break;
                        }

                    case 3:
                        {
                            // Index 3 is the page labelled "4".
                            speaker.SpeakAsync(table4);
                            break;
                        }

                    case 4:
                        {
                            // Index 4 is the page labelled "5".
                            speaker.SpeakAsync(table5);
                            break;
                        }

                    case 5:
                        {
                            // Index 5 is the page labelled "6".
                            speaker.SpeakAsync(table6);
                            break;
                        }

                    case 6:
                        {
                            // Index 6 is the page labelled "7".
                            speaker.SpeakAsync(table7);
                            break;
                        }

                    case 7:
                        {
                            // Index 7 is the page labelled "8".
                            speaker.SpeakAsync(table8);
                            break;
                        }

                    case 8:
                        {
                            // Index 8 is the page labelled "9".
                            speaker.SpeakAsync(table9);
                            break;
                        }

                    case 9:
                        {
                            // Index 9 is the page labelled "10", the highest index the tab control
                            // holds.
                            speaker.SpeakAsync(table10);
                            break;
                        }
                }
            }
            catch (Exception)
            {
                // Shown for every exception caught above, not only a missing voice. The French
                // message says the voice is not installed and the table cannot be read.
                Interaction.MsgBox("La voix d'Hortense n'est pas installée. Impossible de lire la table");
            }
        }

        /// <summary>
        /// Stops speech started by Button1_Click.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            // Cancels the prompt being spoken and every prompt still queued on the shared
            // synthesizer. With nothing queued, this does nothing.
            speaker.SpeakAsyncCancelAll();
        }

        /// <summary>
        /// Opens the about window when the top-left picture is clicked.
        /// </summary>
        private void PictureBox1_Click(object sender, EventArgs e)
        {
            // Uses the My.MyProject.Forms default instance and shows it modelessly, so this window
            // stays usable while the about window is open.
            My.MyProject.Forms.AboutBox1.Show();
        }
    }
}
