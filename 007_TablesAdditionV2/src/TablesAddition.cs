/*
 * Shows addition tables 1 to 10 in a small always-on-top window, one tab per first addend, each
 * tab holding eleven read-only rich text boxes that run from "n + 0" to "n + 10". The tabs sit on
 * the left and are owner-drawn, and the DrawItem handler both paints each tab's caption and
 * recolours the sums on that tab's page, so the colouring comes back on every repaint of the tab
 * strip. The "Lire" button gathers the boxes of the selected tab, puts them in ascending order and
 * queues their text on one shared speech synthesizer, and "Stop" empties that queue.
 * InitializeComponent sets every control through the wrapper properties below, and the four
 * properties that swap event handlers are where the draw, click and picture handlers get attached.
 * The Load handler moves the window to the bottom-left of the primary screen.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using TablesAdditionV2.My;

namespace TablesAdditionV2
{
    /// <summary>
    /// The form class, marked with the Visual Basic designer attribute, so the layout in
    /// InitializeComponent is the designer's and its control fields are reached through the wrapper
    /// properties further down.
    /// </summary>
    [DesignerGenerated()]
    public class TablesAddition : Form
    {
        /// <summary>
        /// Container for designer components, released in Dispose; the layout code below does not
        /// add anything to it.
        /// </summary>
        private IContainer components;

        /// <summary>
        /// Backing field for TabControl1; set it through the property so the DrawItem handler moves
        /// along with it.
        /// </summary>
        private TabControl _TabControl1;
        /// <summary>
        /// Backing fields for the ten pages, one per first addend; the page captions "1" to "10"
        /// follow the same order as the names.
        /// </summary>
        private TabPage _TabPage1;
        private TabPage _TabPage2;
        private TabPage _TabPage3;
        private TabPage _TabPage4;
        private TabPage _TabPage5;
        private TabPage _TabPage6;
        private TabPage _TabPage7;
        private TabPage _TabPage8;
        private TabPage _TabPage9;
        private TabPage _TabPage10;
        /// <summary>
        /// RichTextBox1 holds "1 + 0 = 1", the top row of page 1; the other box fields are numbered
        /// in the order they were placed, not by page and row.
        /// </summary>
        private RichTextBox _RichTextBox1;
        /// <summary>
        /// The "Lire" button; its property hooks Button1_Click, which reads the selected table
        /// aloud.
        /// </summary>
        private Button _Button1;
        private RichTextBox _RichTextBox10;
        private RichTextBox _RichTextBox9;
        private RichTextBox _RichTextBox8;
        private RichTextBox _RichTextBox7;
        private RichTextBox _RichTextBox6;
        private RichTextBox _RichTextBox5;
        private RichTextBox _RichTextBox4;
        private RichTextBox _RichTextBox3;
        private RichTextBox _RichTextBox2;
        /// <summary>
        /// The "Stop" button; its property hooks Button2_Click, which cancels queued speech.
        /// </summary>
        private Button _Button2;
        private RichTextBox _RichTextBox11;
        private RichTextBox _RichTextBox12;
        private RichTextBox _RichTextBox13;
        private RichTextBox _RichTextBox14;
        private RichTextBox _RichTextBox15;
        private RichTextBox _RichTextBox16;
        private RichTextBox _RichTextBox17;
        private RichTextBox _RichTextBox18;
        private RichTextBox _RichTextBox19;
        private RichTextBox _RichTextBox20;
        /// <summary>
        /// _RichTextBox41 to _RichTextBox44 hold the "+ 10" rows of pages 1 to 4, while pages 5 to
        /// 10 use _RichTextBox45 to _RichTextBox110 in blocks of eleven, so a box's number does not
        /// give its page or row.
        /// </summary>
        private RichTextBox _RichTextBox41;
        private RichTextBox _RichTextBox42;
        private RichTextBox _RichTextBox43;
        private RichTextBox _RichTextBox21;
        private RichTextBox _RichTextBox22;
        private RichTextBox _RichTextBox23;
        private RichTextBox _RichTextBox24;
        private RichTextBox _RichTextBox25;
        private RichTextBox _RichTextBox26;
        private RichTextBox _RichTextBox27;
        private RichTextBox _RichTextBox28;
        private RichTextBox _RichTextBox29;
        private RichTextBox _RichTextBox30;
        private RichTextBox _RichTextBox44;
        private RichTextBox _RichTextBox31;
        private RichTextBox _RichTextBox32;
        private RichTextBox _RichTextBox33;
        private RichTextBox _RichTextBox34;
        private RichTextBox _RichTextBox35;
        private RichTextBox _RichTextBox36;
        private RichTextBox _RichTextBox37;
        private RichTextBox _RichTextBox38;
        private RichTextBox _RichTextBox39;
        private RichTextBox _RichTextBox40;
        private RichTextBox _RichTextBox45;
        private RichTextBox _RichTextBox46;
        private RichTextBox _RichTextBox47;
        private RichTextBox _RichTextBox48;
        private RichTextBox _RichTextBox49;
        private RichTextBox _RichTextBox50;
        private RichTextBox _RichTextBox51;
        private RichTextBox _RichTextBox52;
        private RichTextBox _RichTextBox53;
        private RichTextBox _RichTextBox54;
        private RichTextBox _RichTextBox55;
        private RichTextBox _RichTextBox56;
        private RichTextBox _RichTextBox57;
        private RichTextBox _RichTextBox58;
        private RichTextBox _RichTextBox59;
        private RichTextBox _RichTextBox60;
        private RichTextBox _RichTextBox61;
        private RichTextBox _RichTextBox62;
        private RichTextBox _RichTextBox63;
        private RichTextBox _RichTextBox64;
        private RichTextBox _RichTextBox65;
        private RichTextBox _RichTextBox66;
        private RichTextBox _RichTextBox67;
        private RichTextBox _RichTextBox68;
        private RichTextBox _RichTextBox69;
        private RichTextBox _RichTextBox70;
        private RichTextBox _RichTextBox71;
        private RichTextBox _RichTextBox72;
        private RichTextBox _RichTextBox73;
        private RichTextBox _RichTextBox74;
        private RichTextBox _RichTextBox75;
        private RichTextBox _RichTextBox76;
        private RichTextBox _RichTextBox77;
        private RichTextBox _RichTextBox78;
        private RichTextBox _RichTextBox79;
        private RichTextBox _RichTextBox80;
        private RichTextBox _RichTextBox81;
        private RichTextBox _RichTextBox82;
        private RichTextBox _RichTextBox83;
        private RichTextBox _RichTextBox84;
        private RichTextBox _RichTextBox85;
        private RichTextBox _RichTextBox86;
        private RichTextBox _RichTextBox87;
        private RichTextBox _RichTextBox88;
        private RichTextBox _RichTextBox89;
        private RichTextBox _RichTextBox90;
        private RichTextBox _RichTextBox91;
        private RichTextBox _RichTextBox92;
        private RichTextBox _RichTextBox93;
        private RichTextBox _RichTextBox94;
        private RichTextBox _RichTextBox95;
        private RichTextBox _RichTextBox96;
        private RichTextBox _RichTextBox97;
        private RichTextBox _RichTextBox98;
        private RichTextBox _RichTextBox99;
        private RichTextBox _RichTextBox100;
        private RichTextBox _RichTextBox101;
        private RichTextBox _RichTextBox102;
        private RichTextBox _RichTextBox103;
        private RichTextBox _RichTextBox104;
        private RichTextBox _RichTextBox105;
        private RichTextBox _RichTextBox106;
        private RichTextBox _RichTextBox107;
        private RichTextBox _RichTextBox108;
        private RichTextBox _RichTextBox109;
        private RichTextBox _RichTextBox110;
        /// <summary>
        /// Small image at the top-left of the form; clicking it opens the about window through
        /// PictureBox1_Click.
        /// </summary>
        private PictureBox _PictureBox1;

        // Méthode Form remplaçant la méthode de suppression pour nettoyer la liste des composants
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The try/finally makes sure the base Form teardown still runs if releasing the
            // component container throws.
            try
            {
                // Only on an explicit dispose (disposing true) and only when the container exists;
                // during finalisation managed objects must not be touched.
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                // Releases the form's own handle and child controls, including every box and page
                // built in InitializeComponent.
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// One synthesizer per form, shared by both buttons: Button1 queues prompts on it and
        /// Button2 cancels them, so the two must work on the same instance.
        /// </summary>
        private Microsoft.Speech.Synthesis.SpeechSynthesizer speaker;
        /// <summary>
        /// Hooks Load, creates the synthesizer and then builds the controls; the synthesizer exists
        /// before any button can be clicked.
        /// </summary>
        public TablesAddition()
        {
            // Attached in code rather than through a wrapper property because Load belongs to the
            // form itself.
            Load += TablesAddition_Load;
            // Created once and never replaced, so a later click on "Lire" adds to the queue of the
            // same voice instead of starting a second, overlapping one.
            speaker = new Microsoft.Speech.Synthesis.SpeechSynthesizer();

            // Cet appel est requis par le Concepteur Windows Form.
            InitializeComponent();
        }

        // REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
        // Il peut être modifié en utilisant le Concepteur Windows Form.  
        // Ne la modifiez pas en utilisant l'éditeur de code.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(TablesAddition));
            TabControl1 = new System.Windows.Forms.TabControl();
            TabPage1 = new System.Windows.Forms.TabPage();
            RichTextBox41 = new System.Windows.Forms.RichTextBox();
            RichTextBox10 = new System.Windows.Forms.RichTextBox();
            RichTextBox9 = new System.Windows.Forms.RichTextBox();
            RichTextBox8 = new System.Windows.Forms.RichTextBox();
            RichTextBox7 = new System.Windows.Forms.RichTextBox();
            RichTextBox6 = new System.Windows.Forms.RichTextBox();
            RichTextBox5 = new System.Windows.Forms.RichTextBox();
            RichTextBox4 = new System.Windows.Forms.RichTextBox();
            RichTextBox3 = new System.Windows.Forms.RichTextBox();
            RichTextBox2 = new System.Windows.Forms.RichTextBox();
            RichTextBox1 = new System.Windows.Forms.RichTextBox();
            TabPage2 = new System.Windows.Forms.TabPage();
            RichTextBox42 = new System.Windows.Forms.RichTextBox();
            RichTextBox11 = new System.Windows.Forms.RichTextBox();
            RichTextBox12 = new System.Windows.Forms.RichTextBox();
            RichTextBox13 = new System.Windows.Forms.RichTextBox();
            RichTextBox14 = new System.Windows.Forms.RichTextBox();
            RichTextBox15 = new System.Windows.Forms.RichTextBox();
            RichTextBox16 = new System.Windows.Forms.RichTextBox();
            RichTextBox17 = new System.Windows.Forms.RichTextBox();
            RichTextBox18 = new System.Windows.Forms.RichTextBox();
            RichTextBox19 = new System.Windows.Forms.RichTextBox();
            RichTextBox20 = new System.Windows.Forms.RichTextBox();
            TabPage3 = new System.Windows.Forms.TabPage();
            RichTextBox43 = new System.Windows.Forms.RichTextBox();
            RichTextBox21 = new System.Windows.Forms.RichTextBox();
            RichTextBox22 = new System.Windows.Forms.RichTextBox();
            RichTextBox23 = new System.Windows.Forms.RichTextBox();
            RichTextBox24 = new System.Windows.Forms.RichTextBox();
            RichTextBox25 = new System.Windows.Forms.RichTextBox();
            RichTextBox26 = new System.Windows.Forms.RichTextBox();
            RichTextBox27 = new System.Windows.Forms.RichTextBox();
            RichTextBox28 = new System.Windows.Forms.RichTextBox();
            RichTextBox29 = new System.Windows.Forms.RichTextBox();
            RichTextBox30 = new System.Windows.Forms.RichTextBox();
            TabPage4 = new System.Windows.Forms.TabPage();
            RichTextBox44 = new System.Windows.Forms.RichTextBox();
            RichTextBox31 = new System.Windows.Forms.RichTextBox();
            RichTextBox32 = new System.Windows.Forms.RichTextBox();
            RichTextBox33 = new System.Windows.Forms.RichTextBox();
            RichTextBox34 = new System.Windows.Forms.RichTextBox();
            RichTextBox35 = new System.Windows.Forms.RichTextBox();
            RichTextBox36 = new System.Windows.Forms.RichTextBox();
            RichTextBox37 = new System.Windows.Forms.RichTextBox();
            RichTextBox38 = new System.Windows.Forms.RichTextBox();
            RichTextBox39 = new System.Windows.Forms.RichTextBox();
            RichTextBox40 = new System.Windows.Forms.RichTextBox();
            TabPage5 = new System.Windows.Forms.TabPage();
            RichTextBox45 = new System.Windows.Forms.RichTextBox();
            RichTextBox46 = new System.Windows.Forms.RichTextBox();
            RichTextBox47 = new System.Windows.Forms.RichTextBox();
            RichTextBox48 = new System.Windows.Forms.RichTextBox();
            RichTextBox49 = new System.Windows.Forms.RichTextBox();
            RichTextBox50 = new System.Windows.Forms.RichTextBox();
            RichTextBox51 = new System.Windows.Forms.RichTextBox();
            RichTextBox52 = new System.Windows.Forms.RichTextBox();
            RichTextBox53 = new System.Windows.Forms.RichTextBox();
            RichTextBox54 = new System.Windows.Forms.RichTextBox();
            RichTextBox55 = new System.Windows.Forms.RichTextBox();
            TabPage6 = new System.Windows.Forms.TabPage();
            RichTextBox56 = new System.Windows.Forms.RichTextBox();
            RichTextBox57 = new System.Windows.Forms.RichTextBox();
            RichTextBox58 = new System.Windows.Forms.RichTextBox();
            RichTextBox59 = new System.Windows.Forms.RichTextBox();
            RichTextBox60 = new System.Windows.Forms.RichTextBox();
            RichTextBox61 = new System.Windows.Forms.RichTextBox();
            RichTextBox62 = new System.Windows.Forms.RichTextBox();
            RichTextBox63 = new System.Windows.Forms.RichTextBox();
            RichTextBox64 = new System.Windows.Forms.RichTextBox();
            RichTextBox65 = new System.Windows.Forms.RichTextBox();
            RichTextBox66 = new System.Windows.Forms.RichTextBox();
            TabPage7 = new System.Windows.Forms.TabPage();
            RichTextBox67 = new System.Windows.Forms.RichTextBox();
            RichTextBox68 = new System.Windows.Forms.RichTextBox();
            RichTextBox69 = new System.Windows.Forms.RichTextBox();
            RichTextBox70 = new System.Windows.Forms.RichTextBox();
            RichTextBox71 = new System.Windows.Forms.RichTextBox();
            RichTextBox72 = new System.Windows.Forms.RichTextBox();
            RichTextBox73 = new System.Windows.Forms.RichTextBox();
            RichTextBox74 = new System.Windows.Forms.RichTextBox();
            RichTextBox75 = new System.Windows.Forms.RichTextBox();
            RichTextBox76 = new System.Windows.Forms.RichTextBox();
            RichTextBox77 = new System.Windows.Forms.RichTextBox();
            TabPage8 = new System.Windows.Forms.TabPage();
            RichTextBox78 = new System.Windows.Forms.RichTextBox();
            RichTextBox79 = new System.Windows.Forms.RichTextBox();
            RichTextBox80 = new System.Windows.Forms.RichTextBox();
            RichTextBox81 = new System.Windows.Forms.RichTextBox();
            RichTextBox82 = new System.Windows.Forms.RichTextBox();
            RichTextBox83 = new System.Windows.Forms.RichTextBox();
            RichTextBox84 = new System.Windows.Forms.RichTextBox();
            RichTextBox85 = new System.Windows.Forms.RichTextBox();
            RichTextBox86 = new System.Windows.Forms.RichTextBox();
            RichTextBox87 = new System.Windows.Forms.RichTextBox();
            RichTextBox88 = new System.Windows.Forms.RichTextBox();
            TabPage9 = new System.Windows.Forms.TabPage();
            RichTextBox89 = new System.Windows.Forms.RichTextBox();
            RichTextBox90 = new System.Windows.Forms.RichTextBox();
            RichTextBox91 = new System.Windows.Forms.RichTextBox();
            RichTextBox92 = new System.Windows.Forms.RichTextBox();
            RichTextBox93 = new System.Windows.Forms.RichTextBox();
            RichTextBox94 = new System.Windows.Forms.RichTextBox();
            RichTextBox95 = new System.Windows.Forms.RichTextBox();
            RichTextBox96 = new System.Windows.Forms.RichTextBox();
            RichTextBox97 = new System.Windows.Forms.RichTextBox();
            RichTextBox98 = new System.Windows.Forms.RichTextBox();
            RichTextBox99 = new System.Windows.Forms.RichTextBox();
            TabPage10 = new System.Windows.Forms.TabPage();
            RichTextBox100 = new System.Windows.Forms.RichTextBox();
            RichTextBox101 = new System.Windows.Forms.RichTextBox();
            RichTextBox102 = new System.Windows.Forms.RichTextBox();
            RichTextBox103 = new System.Windows.Forms.RichTextBox();
            RichTextBox104 = new System.Windows.Forms.RichTextBox();
            RichTextBox105 = new System.Windows.Forms.RichTextBox();
            RichTextBox106 = new System.Windows.Forms.RichTextBox();
            RichTextBox107 = new System.Windows.Forms.RichTextBox();
            RichTextBox108 = new System.Windows.Forms.RichTextBox();
            RichTextBox109 = new System.Windows.Forms.RichTextBox();
            RichTextBox110 = new System.Windows.Forms.RichTextBox();
            Button1 = new System.Windows.Forms.Button();
            Button2 = new System.Windows.Forms.Button();
            PictureBox1 = new System.Windows.Forms.PictureBox();
            TabControl1.SuspendLayout();
            TabPage1.SuspendLayout();
            TabPage2.SuspendLayout();
            TabPage3.SuspendLayout();
            TabPage4.SuspendLayout();
            TabPage5.SuspendLayout();
            TabPage6.SuspendLayout();
            TabPage7.SuspendLayout();
            TabPage8.SuspendLayout();
            TabPage9.SuspendLayout();
            TabPage10.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)PictureBox1).BeginInit();
            SuspendLayout();
            // 
            // TabControl1
            // 
            TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left;
            TabControl1.Controls.Add(TabPage1);
            TabControl1.Controls.Add(TabPage2);
            TabControl1.Controls.Add(TabPage3);
            TabControl1.Controls.Add(TabPage4);
            TabControl1.Controls.Add(TabPage5);
            TabControl1.Controls.Add(TabPage6);
            TabControl1.Controls.Add(TabPage7);
            TabControl1.Controls.Add(TabPage8);
            TabControl1.Controls.Add(TabPage9);
            TabControl1.Controls.Add(TabPage10);
            TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed;
            TabControl1.Font = new System.Drawing.Font("Arial", 14.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            TabControl1.ItemSize = new System.Drawing.Size(40, 50);
            TabControl1.Location = new System.Drawing.Point(3, 47);
            TabControl1.Multiline = true;
            TabControl1.Name = "TabControl1";
            TabControl1.SelectedIndex = 0;
            TabControl1.Size = new System.Drawing.Size(212, 465);
            TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed;
            TabControl1.TabIndex = 0;
            // 
            // TabPage1
            // 
            TabPage1.Controls.Add(RichTextBox41);
            TabPage1.Controls.Add(RichTextBox10);
            TabPage1.Controls.Add(RichTextBox9);
            TabPage1.Controls.Add(RichTextBox8);
            TabPage1.Controls.Add(RichTextBox7);
            TabPage1.Controls.Add(RichTextBox6);
            TabPage1.Controls.Add(RichTextBox5);
            TabPage1.Controls.Add(RichTextBox4);
            TabPage1.Controls.Add(RichTextBox3);
            TabPage1.Controls.Add(RichTextBox2);
            TabPage1.Controls.Add(RichTextBox1);
            TabPage1.Location = new System.Drawing.Point(54, 4);
            TabPage1.Name = "TabPage1";
            TabPage1.Padding = new System.Windows.Forms.Padding(3);
            TabPage1.Size = new System.Drawing.Size(154, 457);
            TabPage1.TabIndex = 0;
            TabPage1.Text = "1";
            TabPage1.UseVisualStyleBackColor = true;
            // 
            // RichTextBox41
            // 
            RichTextBox41.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox41.ForeColor = System.Drawing.Color.Blue;
            RichTextBox41.Location = new System.Drawing.Point(6, 416);
            RichTextBox41.Name = "RichTextBox41";
            RichTextBox41.ReadOnly = true;
            RichTextBox41.Size = new System.Drawing.Size(141, 35);
            RichTextBox41.TabIndex = 11;
            RichTextBox41.Text = "1 + 10 = 11";
            // 
            // RichTextBox10
            // 
            RichTextBox10.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox10.ForeColor = System.Drawing.Color.Blue;
            RichTextBox10.Location = new System.Drawing.Point(7, 375);
            RichTextBox10.Name = "RichTextBox10";
            RichTextBox10.ReadOnly = true;
            RichTextBox10.Size = new System.Drawing.Size(141, 35);
            RichTextBox10.TabIndex = 10;
            RichTextBox10.Text = "1 + 9 = 10";
            // 
            // RichTextBox9
            // 
            RichTextBox9.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox9.ForeColor = System.Drawing.Color.Blue;
            RichTextBox9.Location = new System.Drawing.Point(7, 334);
            RichTextBox9.Name = "RichTextBox9";
            RichTextBox9.ReadOnly = true;
            RichTextBox9.Size = new System.Drawing.Size(141, 35);
            RichTextBox9.TabIndex = 9;
            RichTextBox9.Text = "1 + 8 = 9";
            // 
            // RichTextBox8
            // 
            RichTextBox8.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox8.ForeColor = System.Drawing.Color.Blue;
            RichTextBox8.Location = new System.Drawing.Point(7, 293);
            RichTextBox8.Name = "RichTextBox8";
            RichTextBox8.ReadOnly = true;
            RichTextBox8.Size = new System.Drawing.Size(141, 35);
            RichTextBox8.TabIndex = 8;
            RichTextBox8.Text = "1 + 7 = 8";
            // 
            // RichTextBox7
            // 
            RichTextBox7.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox7.ForeColor = System.Drawing.Color.Blue;
            RichTextBox7.Location = new System.Drawing.Point(7, 252);
            RichTextBox7.Name = "RichTextBox7";
            RichTextBox7.ReadOnly = true;
            RichTextBox7.Size = new System.Drawing.Size(141, 35);
            RichTextBox7.TabIndex = 7;
            RichTextBox7.Text = "1 + 6 = 7";
            // 
            // RichTextBox6
            // 
            RichTextBox6.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox6.ForeColor = System.Drawing.Color.Blue;
            RichTextBox6.Location = new System.Drawing.Point(7, 211);
            RichTextBox6.Name = "RichTextBox6";
            RichTextBox6.ReadOnly = true;
            RichTextBox6.Size = new System.Drawing.Size(141, 35);
            RichTextBox6.TabIndex = 6;
            RichTextBox6.Text = "1 + 5 = 6";
            // 
            // RichTextBox5
            // 
            RichTextBox5.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox5.ForeColor = System.Drawing.Color.Blue;
            RichTextBox5.Location = new System.Drawing.Point(7, 170);
            RichTextBox5.Name = "RichTextBox5";
            RichTextBox5.ReadOnly = true;
            RichTextBox5.Size = new System.Drawing.Size(141, 35);
            RichTextBox5.TabIndex = 5;
            RichTextBox5.Text = "1 + 4 = 5";
            // 
            // RichTextBox4
            // 
            RichTextBox4.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox4.ForeColor = System.Drawing.Color.Blue;
            RichTextBox4.Location = new System.Drawing.Point(7, 129);
            RichTextBox4.Name = "RichTextBox4";
            RichTextBox4.ReadOnly = true;
            RichTextBox4.Size = new System.Drawing.Size(141, 35);
            RichTextBox4.TabIndex = 4;
            RichTextBox4.Text = "1 + 3 = 4";
            // 
            // RichTextBox3
            // 
            RichTextBox3.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox3.ForeColor = System.Drawing.Color.Blue;
            RichTextBox3.Location = new System.Drawing.Point(7, 88);
            RichTextBox3.Name = "RichTextBox3";
            RichTextBox3.ReadOnly = true;
            RichTextBox3.Size = new System.Drawing.Size(141, 35);
            RichTextBox3.TabIndex = 3;
            RichTextBox3.Text = "1 + 2 = 3";
            // 
            // RichTextBox2
            // 
            RichTextBox2.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox2.ForeColor = System.Drawing.Color.Blue;
            RichTextBox2.Location = new System.Drawing.Point(7, 47);
            RichTextBox2.Name = "RichTextBox2";
            RichTextBox2.ReadOnly = true;
            RichTextBox2.Size = new System.Drawing.Size(141, 35);
            RichTextBox2.TabIndex = 2;
            RichTextBox2.Text = "1 + 1 = 2";
            // 
            // RichTextBox1
            // 
            RichTextBox1.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox1.ForeColor = System.Drawing.Color.Blue;
            RichTextBox1.Location = new System.Drawing.Point(7, 6);
            RichTextBox1.Name = "RichTextBox1";
            RichTextBox1.ReadOnly = true;
            RichTextBox1.Size = new System.Drawing.Size(141, 35);
            RichTextBox1.TabIndex = 0;
            RichTextBox1.Text = "1 + 0 = 1";
            // 
            // TabPage2
            // 
            TabPage2.Controls.Add(RichTextBox42);
            TabPage2.Controls.Add(RichTextBox11);
            TabPage2.Controls.Add(RichTextBox12);
            TabPage2.Controls.Add(RichTextBox13);
            TabPage2.Controls.Add(RichTextBox14);
            TabPage2.Controls.Add(RichTextBox15);
            TabPage2.Controls.Add(RichTextBox16);
            TabPage2.Controls.Add(RichTextBox17);
            TabPage2.Controls.Add(RichTextBox18);
            TabPage2.Controls.Add(RichTextBox19);
            TabPage2.Controls.Add(RichTextBox20);
            TabPage2.Location = new System.Drawing.Point(54, 4);
            TabPage2.Name = "TabPage2";
            TabPage2.Padding = new System.Windows.Forms.Padding(3);
            TabPage2.Size = new System.Drawing.Size(154, 457);
            TabPage2.TabIndex = 1;
            TabPage2.Text = "2";
            TabPage2.UseVisualStyleBackColor = true;
            // 
            // RichTextBox42
            // 
            RichTextBox42.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox42.ForeColor = System.Drawing.Color.Blue;
            RichTextBox42.Location = new System.Drawing.Point(6, 416);
            RichTextBox42.Name = "RichTextBox42";
            RichTextBox42.ReadOnly = true;
            RichTextBox42.Size = new System.Drawing.Size(141, 35);
            RichTextBox42.TabIndex = 23;
            RichTextBox42.Text = "2 + 10 = 12";
            // 
            // RichTextBox11
            // 
            RichTextBox11.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox11.ForeColor = System.Drawing.Color.Blue;
            RichTextBox11.Location = new System.Drawing.Point(7, 375);
            RichTextBox11.Name = "RichTextBox11";
            RichTextBox11.ReadOnly = true;
            RichTextBox11.Size = new System.Drawing.Size(141, 35);
            RichTextBox11.TabIndex = 22;
            RichTextBox11.Text = "2 + 9 = 11";
            // 
            // RichTextBox12
            // 
            RichTextBox12.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox12.ForeColor = System.Drawing.Color.Blue;
            RichTextBox12.Location = new System.Drawing.Point(7, 334);
            RichTextBox12.Name = "RichTextBox12";
            RichTextBox12.ReadOnly = true;
            RichTextBox12.Size = new System.Drawing.Size(141, 35);
            RichTextBox12.TabIndex = 21;
            RichTextBox12.Text = "2 + 8 = 10";
            // 
            // RichTextBox13
            // 
            RichTextBox13.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox13.ForeColor = System.Drawing.Color.Blue;
            RichTextBox13.Location = new System.Drawing.Point(7, 293);
            RichTextBox13.Name = "RichTextBox13";
            RichTextBox13.ReadOnly = true;
            RichTextBox13.Size = new System.Drawing.Size(141, 35);
            RichTextBox13.TabIndex = 20;
            RichTextBox13.Text = "2 + 7 = 9";
            // 
            // RichTextBox14
            // 
            RichTextBox14.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox14.ForeColor = System.Drawing.Color.Blue;
            RichTextBox14.Location = new System.Drawing.Point(7, 252);
            RichTextBox14.Name = "RichTextBox14";
            RichTextBox14.ReadOnly = true;
            RichTextBox14.Size = new System.Drawing.Size(141, 35);
            RichTextBox14.TabIndex = 19;
            RichTextBox14.Text = "2 + 6 = 8";
            // 
            // RichTextBox15
            // 
            RichTextBox15.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox15.ForeColor = System.Drawing.Color.Blue;
            RichTextBox15.Location = new System.Drawing.Point(7, 211);
            RichTextBox15.Name = "RichTextBox15";
            RichTextBox15.ReadOnly = true;
            RichTextBox15.Size = new System.Drawing.Size(141, 35);
            RichTextBox15.TabIndex = 18;
            RichTextBox15.Text = "2 + 5 = 7";
            // 
            // RichTextBox16
            // 
            RichTextBox16.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox16.ForeColor = System.Drawing.Color.Blue;
            RichTextBox16.Location = new System.Drawing.Point(7, 170);
            RichTextBox16.Name = "RichTextBox16";
            RichTextBox16.ReadOnly = true;
            RichTextBox16.Size = new System.Drawing.Size(141, 35);
            RichTextBox16.TabIndex = 17;
            RichTextBox16.Text = "2 + 4 = 6";
            // 
            // RichTextBox17
            // 
            RichTextBox17.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox17.ForeColor = System.Drawing.Color.Blue;
            RichTextBox17.Location = new System.Drawing.Point(7, 129);
            RichTextBox17.Name = "RichTextBox17";
            RichTextBox17.ReadOnly = true;
            RichTextBox17.Size = new System.Drawing.Size(141, 35);
            RichTextBox17.TabIndex = 16;
            RichTextBox17.Text = "2 + 3 = 5";
            // 
            // RichTextBox18
            // 
            RichTextBox18.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox18.ForeColor = System.Drawing.Color.Blue;
            RichTextBox18.Location = new System.Drawing.Point(7, 88);
            RichTextBox18.Name = "RichTextBox18";
            RichTextBox18.ReadOnly = true;
            RichTextBox18.Size = new System.Drawing.Size(141, 35);
            RichTextBox18.TabIndex = 15;
            RichTextBox18.Text = "2 + 2 = 4";
            // 
            // RichTextBox19
            // 
            RichTextBox19.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox19.ForeColor = System.Drawing.Color.Blue;
            RichTextBox19.Location = new System.Drawing.Point(7, 47);
            RichTextBox19.Name = "RichTextBox19";
            RichTextBox19.ReadOnly = true;
            RichTextBox19.Size = new System.Drawing.Size(141, 35);
            RichTextBox19.TabIndex = 14;
            RichTextBox19.Text = "2 + 1 = 3";
            // 
            // RichTextBox20
            // 
            RichTextBox20.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox20.ForeColor = System.Drawing.Color.Blue;
            RichTextBox20.Location = new System.Drawing.Point(7, 6);
            RichTextBox20.Name = "RichTextBox20";
            RichTextBox20.ReadOnly = true;
            RichTextBox20.Size = new System.Drawing.Size(141, 35);
            RichTextBox20.TabIndex = 12;
            RichTextBox20.Text = "2 + 0 = 2";
            // 
            // TabPage3
            // 
            TabPage3.Controls.Add(RichTextBox43);
            TabPage3.Controls.Add(RichTextBox21);
            TabPage3.Controls.Add(RichTextBox22);
            TabPage3.Controls.Add(RichTextBox23);
            TabPage3.Controls.Add(RichTextBox24);
            TabPage3.Controls.Add(RichTextBox25);
            TabPage3.Controls.Add(RichTextBox26);
            TabPage3.Controls.Add(RichTextBox27);
            TabPage3.Controls.Add(RichTextBox28);
            TabPage3.Controls.Add(RichTextBox29);
            TabPage3.Controls.Add(RichTextBox30);
            TabPage3.Location = new System.Drawing.Point(54, 4);
            TabPage3.Name = "TabPage3";
            TabPage3.Size = new System.Drawing.Size(154, 457);
            TabPage3.TabIndex = 2;
            TabPage3.Text = "3";
            TabPage3.UseVisualStyleBackColor = true;
            // 
            // RichTextBox43
            // 
            RichTextBox43.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox43.ForeColor = System.Drawing.Color.Blue;
            RichTextBox43.Location = new System.Drawing.Point(7, 415);
            RichTextBox43.Name = "RichTextBox43";
            RichTextBox43.ReadOnly = true;
            RichTextBox43.Size = new System.Drawing.Size(141, 35);
            RichTextBox43.TabIndex = 33;
            RichTextBox43.Text = "3 + 10 = 13";
            // 
            // RichTextBox21
            // 
            RichTextBox21.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox21.ForeColor = System.Drawing.Color.Blue;
            RichTextBox21.Location = new System.Drawing.Point(7, 374);
            RichTextBox21.Name = "RichTextBox21";
            RichTextBox21.ReadOnly = true;
            RichTextBox21.Size = new System.Drawing.Size(141, 35);
            RichTextBox21.TabIndex = 32;
            RichTextBox21.Text = "3 + 9 = 12";
            // 
            // RichTextBox22
            // 
            RichTextBox22.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox22.ForeColor = System.Drawing.Color.Blue;
            RichTextBox22.Location = new System.Drawing.Point(7, 333);
            RichTextBox22.Name = "RichTextBox22";
            RichTextBox22.ReadOnly = true;
            RichTextBox22.Size = new System.Drawing.Size(141, 35);
            RichTextBox22.TabIndex = 31;
            RichTextBox22.Text = "3 + 8 = 11";
            // 
            // RichTextBox23
            // 
            RichTextBox23.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox23.ForeColor = System.Drawing.Color.Blue;
            RichTextBox23.Location = new System.Drawing.Point(7, 292);
            RichTextBox23.Name = "RichTextBox23";
            RichTextBox23.ReadOnly = true;
            RichTextBox23.Size = new System.Drawing.Size(141, 35);
            RichTextBox23.TabIndex = 30;
            RichTextBox23.Text = "3 + 7 = 10";
            // 
            // RichTextBox24
            // 
            RichTextBox24.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox24.ForeColor = System.Drawing.Color.Blue;
            RichTextBox24.Location = new System.Drawing.Point(7, 251);
            RichTextBox24.Name = "RichTextBox24";
            RichTextBox24.ReadOnly = true;
            RichTextBox24.Size = new System.Drawing.Size(141, 35);
            RichTextBox24.TabIndex = 29;
            RichTextBox24.Text = "3 + 6 = 9";
            // 
            // RichTextBox25
            // 
            RichTextBox25.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox25.ForeColor = System.Drawing.Color.Blue;
            RichTextBox25.Location = new System.Drawing.Point(7, 210);
            RichTextBox25.Name = "RichTextBox25";
            RichTextBox25.ReadOnly = true;
            RichTextBox25.Size = new System.Drawing.Size(141, 35);
            RichTextBox25.TabIndex = 28;
            RichTextBox25.Text = "3 + 5 = 8";
            // 
            // RichTextBox26
            // 
            RichTextBox26.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox26.ForeColor = System.Drawing.Color.Blue;
            RichTextBox26.Location = new System.Drawing.Point(7, 169);
            RichTextBox26.Name = "RichTextBox26";
            RichTextBox26.ReadOnly = true;
            RichTextBox26.Size = new System.Drawing.Size(141, 35);
            RichTextBox26.TabIndex = 27;
            RichTextBox26.Text = "3 + 4 = 7";
            // 
            // RichTextBox27
            // 
            RichTextBox27.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox27.ForeColor = System.Drawing.Color.Blue;
            RichTextBox27.Location = new System.Drawing.Point(7, 128);
            RichTextBox27.Name = "RichTextBox27";
            RichTextBox27.ReadOnly = true;
            RichTextBox27.Size = new System.Drawing.Size(141, 35);
            RichTextBox27.TabIndex = 26;
            RichTextBox27.Text = "3 + 3 = 6";
            // 
            // RichTextBox28
            // 
            RichTextBox28.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox28.ForeColor = System.Drawing.Color.Blue;
            RichTextBox28.Location = new System.Drawing.Point(7, 87);
            RichTextBox28.Name = "RichTextBox28";
            RichTextBox28.ReadOnly = true;
            RichTextBox28.Size = new System.Drawing.Size(141, 35);
            RichTextBox28.TabIndex = 25;
            RichTextBox28.Text = "3 + 2 = 5";
            // 
            // RichTextBox29
            // 
            RichTextBox29.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox29.ForeColor = System.Drawing.Color.Blue;
            RichTextBox29.Location = new System.Drawing.Point(7, 46);
            RichTextBox29.Name = "RichTextBox29";
            RichTextBox29.ReadOnly = true;
            RichTextBox29.Size = new System.Drawing.Size(141, 35);
            RichTextBox29.TabIndex = 24;
            RichTextBox29.Text = "3 + 1 = 4";
            // 
            // RichTextBox30
            // 
            RichTextBox30.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox30.ForeColor = System.Drawing.Color.Blue;
            RichTextBox30.Location = new System.Drawing.Point(7, 5);
            RichTextBox30.Name = "RichTextBox30";
            RichTextBox30.ReadOnly = true;
            RichTextBox30.Size = new System.Drawing.Size(141, 35);
            RichTextBox30.TabIndex = 23;
            RichTextBox30.Text = "3 + 0 = 3";
            // 
            // TabPage4
            // 
            TabPage4.Controls.Add(RichTextBox44);
            TabPage4.Controls.Add(RichTextBox31);
            TabPage4.Controls.Add(RichTextBox32);
            TabPage4.Controls.Add(RichTextBox33);
            TabPage4.Controls.Add(RichTextBox34);
            TabPage4.Controls.Add(RichTextBox35);
            TabPage4.Controls.Add(RichTextBox36);
            TabPage4.Controls.Add(RichTextBox37);
            TabPage4.Controls.Add(RichTextBox38);
            TabPage4.Controls.Add(RichTextBox39);
            TabPage4.Controls.Add(RichTextBox40);
            TabPage4.Location = new System.Drawing.Point(54, 4);
            TabPage4.Name = "TabPage4";
            TabPage4.Size = new System.Drawing.Size(154, 457);
            TabPage4.TabIndex = 3;
            TabPage4.Text = "4";
            TabPage4.UseVisualStyleBackColor = true;
            // 
            // RichTextBox44
            // 
            RichTextBox44.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox44.ForeColor = System.Drawing.Color.Blue;
            RichTextBox44.Location = new System.Drawing.Point(7, 415);
            RichTextBox44.Name = "RichTextBox44";
            RichTextBox44.ReadOnly = true;
            RichTextBox44.Size = new System.Drawing.Size(141, 35);
            RichTextBox44.TabIndex = 33;
            RichTextBox44.Text = "4 + 10 = 14";
            // 
            // RichTextBox31
            // 
            RichTextBox31.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox31.ForeColor = System.Drawing.Color.Blue;
            RichTextBox31.Location = new System.Drawing.Point(7, 374);
            RichTextBox31.Name = "RichTextBox31";
            RichTextBox31.ReadOnly = true;
            RichTextBox31.Size = new System.Drawing.Size(141, 35);
            RichTextBox31.TabIndex = 32;
            RichTextBox31.Text = "4 + 9 = 13";
            // 
            // RichTextBox32
            // 
            RichTextBox32.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox32.ForeColor = System.Drawing.Color.Blue;
            RichTextBox32.Location = new System.Drawing.Point(7, 333);
            RichTextBox32.Name = "RichTextBox32";
            RichTextBox32.ReadOnly = true;
            RichTextBox32.Size = new System.Drawing.Size(141, 35);
            RichTextBox32.TabIndex = 31;
            RichTextBox32.Text = "4 + 8 = 12";
            // 
            // RichTextBox33
            // 
            RichTextBox33.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox33.ForeColor = System.Drawing.Color.Blue;
            RichTextBox33.Location = new System.Drawing.Point(7, 292);
            RichTextBox33.Name = "RichTextBox33";
            RichTextBox33.ReadOnly = true;
            RichTextBox33.Size = new System.Drawing.Size(141, 35);
            RichTextBox33.TabIndex = 30;
            RichTextBox33.Text = "4 + 7 = 11";
            // 
            // RichTextBox34
            // 
            RichTextBox34.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox34.ForeColor = System.Drawing.Color.Blue;
            RichTextBox34.Location = new System.Drawing.Point(7, 251);
            RichTextBox34.Name = "RichTextBox34";
            RichTextBox34.ReadOnly = true;
            RichTextBox34.Size = new System.Drawing.Size(141, 35);
            RichTextBox34.TabIndex = 29;
            RichTextBox34.Text = "4 + 6 = 10";
            // 
            // RichTextBox35
            // 
            RichTextBox35.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox35.ForeColor = System.Drawing.Color.Blue;
            RichTextBox35.Location = new System.Drawing.Point(7, 210);
            RichTextBox35.Name = "RichTextBox35";
            RichTextBox35.ReadOnly = true;
            RichTextBox35.Size = new System.Drawing.Size(141, 35);
            RichTextBox35.TabIndex = 28;
            RichTextBox35.Text = "4 + 5 = 9";
            // 
            // RichTextBox36
            // 
            RichTextBox36.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox36.ForeColor = System.Drawing.Color.Blue;
            RichTextBox36.Location = new System.Drawing.Point(7, 169);
            RichTextBox36.Name = "RichTextBox36";
            RichTextBox36.ReadOnly = true;
            RichTextBox36.Size = new System.Drawing.Size(141, 35);
            RichTextBox36.TabIndex = 27;
            RichTextBox36.Text = "4 + 4 = 8";
            // 
            // RichTextBox37
            // 
            RichTextBox37.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox37.ForeColor = System.Drawing.Color.Blue;
            RichTextBox37.Location = new System.Drawing.Point(7, 128);
            RichTextBox37.Name = "RichTextBox37";
            RichTextBox37.ReadOnly = true;
            RichTextBox37.Size = new System.Drawing.Size(141, 35);
            RichTextBox37.TabIndex = 26;
            RichTextBox37.Text = "4 + 3 = 7";
            // 
            // RichTextBox38
            // 
            RichTextBox38.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox38.ForeColor = System.Drawing.Color.Blue;
            RichTextBox38.Location = new System.Drawing.Point(7, 87);
            RichTextBox38.Name = "RichTextBox38";
            RichTextBox38.ReadOnly = true;
            RichTextBox38.Size = new System.Drawing.Size(141, 35);
            RichTextBox38.TabIndex = 25;
            RichTextBox38.Text = "4 + 2 = 6";
            // 
            // RichTextBox39
            // 
            RichTextBox39.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox39.ForeColor = System.Drawing.Color.Blue;
            RichTextBox39.Location = new System.Drawing.Point(7, 46);
            RichTextBox39.Name = "RichTextBox39";
            RichTextBox39.ReadOnly = true;
            RichTextBox39.Size = new System.Drawing.Size(141, 35);
            RichTextBox39.TabIndex = 24;
            RichTextBox39.Text = "4 + 1 = 5";
            // 
            // RichTextBox40
            // 
            RichTextBox40.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox40.ForeColor = System.Drawing.Color.Blue;
            RichTextBox40.Location = new System.Drawing.Point(7, 5);
            RichTextBox40.Name = "RichTextBox40";
            RichTextBox40.ReadOnly = true;
            RichTextBox40.Size = new System.Drawing.Size(141, 35);
            RichTextBox40.TabIndex = 23;
            RichTextBox40.Text = "4 + 0 = 4";
            // 
            // TabPage5
            // 
            TabPage5.Controls.Add(RichTextBox45);
            TabPage5.Controls.Add(RichTextBox46);
            TabPage5.Controls.Add(RichTextBox47);
            TabPage5.Controls.Add(RichTextBox48);
            TabPage5.Controls.Add(RichTextBox49);
            TabPage5.Controls.Add(RichTextBox50);
            TabPage5.Controls.Add(RichTextBox51);
            TabPage5.Controls.Add(RichTextBox52);
            TabPage5.Controls.Add(RichTextBox53);
            TabPage5.Controls.Add(RichTextBox54);
            TabPage5.Controls.Add(RichTextBox55);
            TabPage5.Location = new System.Drawing.Point(54, 4);
            TabPage5.Name = "TabPage5";
            TabPage5.Size = new System.Drawing.Size(154, 457);
            TabPage5.TabIndex = 4;
            TabPage5.Text = "5";
            TabPage5.UseVisualStyleBackColor = true;
            // 
            // RichTextBox45
            // 
            RichTextBox45.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox45.ForeColor = System.Drawing.Color.Blue;
            RichTextBox45.Location = new System.Drawing.Point(7, 416);
            RichTextBox45.Name = "RichTextBox45";
            RichTextBox45.ReadOnly = true;
            RichTextBox45.Size = new System.Drawing.Size(141, 35);
            RichTextBox45.TabIndex = 44;
            RichTextBox45.Text = "5 + 10 = 15";
            // 
            // RichTextBox46
            // 
            RichTextBox46.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox46.ForeColor = System.Drawing.Color.Blue;
            RichTextBox46.Location = new System.Drawing.Point(7, 375);
            RichTextBox46.Name = "RichTextBox46";
            RichTextBox46.ReadOnly = true;
            RichTextBox46.Size = new System.Drawing.Size(141, 35);
            RichTextBox46.TabIndex = 43;
            RichTextBox46.Text = "5 + 9 = 14";
            // 
            // RichTextBox47
            // 
            RichTextBox47.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox47.ForeColor = System.Drawing.Color.Blue;
            RichTextBox47.Location = new System.Drawing.Point(7, 334);
            RichTextBox47.Name = "RichTextBox47";
            RichTextBox47.ReadOnly = true;
            RichTextBox47.Size = new System.Drawing.Size(141, 35);
            RichTextBox47.TabIndex = 42;
            RichTextBox47.Text = "5 + 8 = 13";
            // 
            // RichTextBox48
            // 
            RichTextBox48.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox48.ForeColor = System.Drawing.Color.Blue;
            RichTextBox48.Location = new System.Drawing.Point(7, 293);
            RichTextBox48.Name = "RichTextBox48";
            RichTextBox48.ReadOnly = true;
            RichTextBox48.Size = new System.Drawing.Size(141, 35);
            RichTextBox48.TabIndex = 41;
            RichTextBox48.Text = "5 + 7 = 12";
            // 
            // RichTextBox49
            // 
            RichTextBox49.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox49.ForeColor = System.Drawing.Color.Blue;
            RichTextBox49.Location = new System.Drawing.Point(7, 252);
            RichTextBox49.Name = "RichTextBox49";
            RichTextBox49.ReadOnly = true;
            RichTextBox49.Size = new System.Drawing.Size(141, 35);
            RichTextBox49.TabIndex = 40;
            RichTextBox49.Text = "5 + 6 = 11";
            // 
            // RichTextBox50
            // 
            RichTextBox50.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox50.ForeColor = System.Drawing.Color.Blue;
            RichTextBox50.Location = new System.Drawing.Point(7, 211);
            RichTextBox50.Name = "RichTextBox50";
            RichTextBox50.ReadOnly = true;
            RichTextBox50.Size = new System.Drawing.Size(141, 35);
            RichTextBox50.TabIndex = 39;
            RichTextBox50.Text = "5 + 5 = 10";
            // 
            // RichTextBox51
            // 
            RichTextBox51.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox51.ForeColor = System.Drawing.Color.Blue;
            RichTextBox51.Location = new System.Drawing.Point(7, 170);
            RichTextBox51.Name = "RichTextBox51";
            RichTextBox51.ReadOnly = true;
            RichTextBox51.Size = new System.Drawing.Size(141, 35);
            RichTextBox51.TabIndex = 38;
            RichTextBox51.Text = "5 + 4 = 9";
            // 
            // RichTextBox52
            // 
            RichTextBox52.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox52.ForeColor = System.Drawing.Color.Blue;
            RichTextBox52.Location = new System.Drawing.Point(7, 129);
            RichTextBox52.Name = "RichTextBox52";
            RichTextBox52.ReadOnly = true;
            RichTextBox52.Size = new System.Drawing.Size(141, 35);
            RichTextBox52.TabIndex = 37;
            RichTextBox52.Text = "5 + 3 = 8";
            // 
            // RichTextBox53
            // 
            RichTextBox53.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox53.ForeColor = System.Drawing.Color.Blue;
            RichTextBox53.Location = new System.Drawing.Point(7, 88);
            RichTextBox53.Name = "RichTextBox53";
            RichTextBox53.ReadOnly = true;
            RichTextBox53.Size = new System.Drawing.Size(141, 35);
            RichTextBox53.TabIndex = 36;
            RichTextBox53.Text = "5 + 2 = 7";
            // 
            // RichTextBox54
            // 
            RichTextBox54.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox54.ForeColor = System.Drawing.Color.Blue;
            RichTextBox54.Location = new System.Drawing.Point(7, 47);
            RichTextBox54.Name = "RichTextBox54";
            RichTextBox54.ReadOnly = true;
            RichTextBox54.Size = new System.Drawing.Size(141, 35);
            RichTextBox54.TabIndex = 35;
            RichTextBox54.Text = "5 + 1 = 6";
            // 
            // RichTextBox55
            // 
            RichTextBox55.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox55.ForeColor = System.Drawing.Color.Blue;
            RichTextBox55.Location = new System.Drawing.Point(7, 6);
            RichTextBox55.Name = "RichTextBox55";
            RichTextBox55.ReadOnly = true;
            RichTextBox55.Size = new System.Drawing.Size(141, 35);
            RichTextBox55.TabIndex = 34;
            RichTextBox55.Text = "5 + 0 = 5";
            // 
            // TabPage6
            // 
            TabPage6.Controls.Add(RichTextBox56);
            TabPage6.Controls.Add(RichTextBox57);
            TabPage6.Controls.Add(RichTextBox58);
            TabPage6.Controls.Add(RichTextBox59);
            TabPage6.Controls.Add(RichTextBox60);
            TabPage6.Controls.Add(RichTextBox61);
            TabPage6.Controls.Add(RichTextBox62);
            TabPage6.Controls.Add(RichTextBox63);
            TabPage6.Controls.Add(RichTextBox64);
            TabPage6.Controls.Add(RichTextBox65);
            TabPage6.Controls.Add(RichTextBox66);
            TabPage6.Location = new System.Drawing.Point(54, 4);
            TabPage6.Name = "TabPage6";
            TabPage6.Size = new System.Drawing.Size(154, 457);
            TabPage6.TabIndex = 5;
            TabPage6.Text = "6";
            TabPage6.UseVisualStyleBackColor = true;
            // 
            // RichTextBox56
            // 
            RichTextBox56.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox56.ForeColor = System.Drawing.Color.Blue;
            RichTextBox56.Location = new System.Drawing.Point(7, 416);
            RichTextBox56.Name = "RichTextBox56";
            RichTextBox56.ReadOnly = true;
            RichTextBox56.Size = new System.Drawing.Size(141, 35);
            RichTextBox56.TabIndex = 44;
            RichTextBox56.Text = "6 + 10 = 16";
            // 
            // RichTextBox57
            // 
            RichTextBox57.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox57.ForeColor = System.Drawing.Color.Blue;
            RichTextBox57.Location = new System.Drawing.Point(7, 375);
            RichTextBox57.Name = "RichTextBox57";
            RichTextBox57.ReadOnly = true;
            RichTextBox57.Size = new System.Drawing.Size(141, 35);
            RichTextBox57.TabIndex = 43;
            RichTextBox57.Text = "6 + 9 = 15";
            // 
            // RichTextBox58
            // 
            RichTextBox58.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox58.ForeColor = System.Drawing.Color.Blue;
            RichTextBox58.Location = new System.Drawing.Point(7, 334);
            RichTextBox58.Name = "RichTextBox58";
            RichTextBox58.ReadOnly = true;
            RichTextBox58.Size = new System.Drawing.Size(141, 35);
            RichTextBox58.TabIndex = 42;
            RichTextBox58.Text = "6 + 8 = 14";
            // 
            // RichTextBox59
            // 
            RichTextBox59.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox59.ForeColor = System.Drawing.Color.Blue;
            RichTextBox59.Location = new System.Drawing.Point(7, 293);
            RichTextBox59.Name = "RichTextBox59";
            RichTextBox59.ReadOnly = true;
            RichTextBox59.Size = new System.Drawing.Size(141, 35);
            RichTextBox59.TabIndex = 41;
            RichTextBox59.Text = "6 + 7 = 13";
            // 
            // RichTextBox60
            // 
            RichTextBox60.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox60.ForeColor = System.Drawing.Color.Blue;
            RichTextBox60.Location = new System.Drawing.Point(7, 252);
            RichTextBox60.Name = "RichTextBox60";
            RichTextBox60.ReadOnly = true;
            RichTextBox60.Size = new System.Drawing.Size(141, 35);
            RichTextBox60.TabIndex = 40;
            RichTextBox60.Text = "6 + 6 = 12";
            // 
            // RichTextBox61
            // 
            RichTextBox61.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox61.ForeColor = System.Drawing.Color.Blue;
            RichTextBox61.Location = new System.Drawing.Point(7, 211);
            RichTextBox61.Name = "RichTextBox61";
            RichTextBox61.ReadOnly = true;
            RichTextBox61.Size = new System.Drawing.Size(141, 35);
            RichTextBox61.TabIndex = 39;
            RichTextBox61.Text = "6 + 5 = 11";
            // 
            // RichTextBox62
            // 
            RichTextBox62.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox62.ForeColor = System.Drawing.Color.Blue;
            RichTextBox62.Location = new System.Drawing.Point(7, 170);
            RichTextBox62.Name = "RichTextBox62";
            RichTextBox62.ReadOnly = true;
            RichTextBox62.Size = new System.Drawing.Size(141, 35);
            RichTextBox62.TabIndex = 38;
            RichTextBox62.Text = "6 + 4 = 10";
            // 
            // RichTextBox63
            // 
            RichTextBox63.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox63.ForeColor = System.Drawing.Color.Blue;
            RichTextBox63.Location = new System.Drawing.Point(7, 129);
            RichTextBox63.Name = "RichTextBox63";
            RichTextBox63.ReadOnly = true;
            RichTextBox63.Size = new System.Drawing.Size(141, 35);
            RichTextBox63.TabIndex = 37;
            RichTextBox63.Text = "6 + 3 = 9";
            // 
            // RichTextBox64
            // 
            RichTextBox64.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox64.ForeColor = System.Drawing.Color.Blue;
            RichTextBox64.Location = new System.Drawing.Point(7, 88);
            RichTextBox64.Name = "RichTextBox64";
            RichTextBox64.ReadOnly = true;
            RichTextBox64.Size = new System.Drawing.Size(141, 35);
            RichTextBox64.TabIndex = 36;
            RichTextBox64.Text = "6 + 2 = 8";
            // 
            // RichTextBox65
            // 
            RichTextBox65.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox65.ForeColor = System.Drawing.Color.Blue;
            RichTextBox65.Location = new System.Drawing.Point(7, 47);
            RichTextBox65.Name = "RichTextBox65";
            RichTextBox65.ReadOnly = true;
            RichTextBox65.Size = new System.Drawing.Size(141, 35);
            RichTextBox65.TabIndex = 35;
            RichTextBox65.Text = "6 + 1 = 7";
            // 
            // RichTextBox66
            // 
            RichTextBox66.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox66.ForeColor = System.Drawing.Color.Blue;
            RichTextBox66.Location = new System.Drawing.Point(7, 6);
            RichTextBox66.Name = "RichTextBox66";
            RichTextBox66.ReadOnly = true;
            RichTextBox66.Size = new System.Drawing.Size(141, 35);
            RichTextBox66.TabIndex = 34;
            RichTextBox66.Text = "6 + 0 = 6";
            // 
            // TabPage7
            // 
            TabPage7.Controls.Add(RichTextBox67);
            TabPage7.Controls.Add(RichTextBox68);
            TabPage7.Controls.Add(RichTextBox69);
            TabPage7.Controls.Add(RichTextBox70);
            TabPage7.Controls.Add(RichTextBox71);
            TabPage7.Controls.Add(RichTextBox72);
            TabPage7.Controls.Add(RichTextBox73);
            TabPage7.Controls.Add(RichTextBox74);
            TabPage7.Controls.Add(RichTextBox75);
            TabPage7.Controls.Add(RichTextBox76);
            TabPage7.Controls.Add(RichTextBox77);
            TabPage7.Location = new System.Drawing.Point(54, 4);
            TabPage7.Name = "TabPage7";
            TabPage7.Size = new System.Drawing.Size(154, 457);
            TabPage7.TabIndex = 6;
            TabPage7.Text = "7";
            TabPage7.UseVisualStyleBackColor = true;
            // 
            // RichTextBox67
            // 
            RichTextBox67.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox67.ForeColor = System.Drawing.Color.Blue;
            RichTextBox67.Location = new System.Drawing.Point(7, 416);
            RichTextBox67.Name = "RichTextBox67";
            RichTextBox67.ReadOnly = true;
            RichTextBox67.Size = new System.Drawing.Size(141, 35);
            RichTextBox67.TabIndex = 44;
            RichTextBox67.Text = "7 + 10 = 17";
            // 
            // RichTextBox68
            // 
            RichTextBox68.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox68.ForeColor = System.Drawing.Color.Blue;
            RichTextBox68.Location = new System.Drawing.Point(7, 375);
            RichTextBox68.Name = "RichTextBox68";
            RichTextBox68.ReadOnly = true;
            RichTextBox68.Size = new System.Drawing.Size(141, 35);
            RichTextBox68.TabIndex = 43;
            RichTextBox68.Text = "7 + 9 = 16";
            // 
            // RichTextBox69
            // 
            RichTextBox69.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox69.ForeColor = System.Drawing.Color.Blue;
            RichTextBox69.Location = new System.Drawing.Point(7, 334);
            RichTextBox69.Name = "RichTextBox69";
            RichTextBox69.ReadOnly = true;
            RichTextBox69.Size = new System.Drawing.Size(141, 35);
            RichTextBox69.TabIndex = 42;
            RichTextBox69.Text = "7 + 8 = 15";
            // 
            // RichTextBox70
            // 
            RichTextBox70.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox70.ForeColor = System.Drawing.Color.Blue;
            RichTextBox70.Location = new System.Drawing.Point(7, 293);
            RichTextBox70.Name = "RichTextBox70";
            RichTextBox70.ReadOnly = true;
            RichTextBox70.Size = new System.Drawing.Size(141, 35);
            RichTextBox70.TabIndex = 41;
            RichTextBox70.Text = "7 + 7 = 14";
            // 
            // RichTextBox71
            // 
            RichTextBox71.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox71.ForeColor = System.Drawing.Color.Blue;
            RichTextBox71.Location = new System.Drawing.Point(7, 252);
            RichTextBox71.Name = "RichTextBox71";
            RichTextBox71.ReadOnly = true;
            RichTextBox71.Size = new System.Drawing.Size(141, 35);
            RichTextBox71.TabIndex = 40;
            RichTextBox71.Text = "7 + 6 = 13";
            // 
            // RichTextBox72
            // 
            RichTextBox72.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox72.ForeColor = System.Drawing.Color.Blue;
            RichTextBox72.Location = new System.Drawing.Point(7, 211);
            RichTextBox72.Name = "RichTextBox72";
            RichTextBox72.ReadOnly = true;
            RichTextBox72.Size = new System.Drawing.Size(141, 35);
            RichTextBox72.TabIndex = 39;
            RichTextBox72.Text = "7 + 5 = 12";
            // 
            // RichTextBox73
            // 
            RichTextBox73.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox73.ForeColor = System.Drawing.Color.Blue;
            RichTextBox73.Location = new System.Drawing.Point(7, 170);
            RichTextBox73.Name = "RichTextBox73";
            RichTextBox73.ReadOnly = true;
            RichTextBox73.Size = new System.Drawing.Size(141, 35);
            RichTextBox73.TabIndex = 38;
            RichTextBox73.Text = "7 + 4 = 11";
            // 
            // RichTextBox74
            // 
            RichTextBox74.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox74.ForeColor = System.Drawing.Color.Blue;
            RichTextBox74.Location = new System.Drawing.Point(7, 129);
            RichTextBox74.Name = "RichTextBox74";
            RichTextBox74.ReadOnly = true;
            RichTextBox74.Size = new System.Drawing.Size(141, 35);
            RichTextBox74.TabIndex = 37;
            RichTextBox74.Text = "7 + 3 = 10";
            // 
            // RichTextBox75
            // 
            RichTextBox75.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox75.ForeColor = System.Drawing.Color.Blue;
            RichTextBox75.Location = new System.Drawing.Point(7, 88);
            RichTextBox75.Name = "RichTextBox75";
            RichTextBox75.ReadOnly = true;
            RichTextBox75.Size = new System.Drawing.Size(141, 35);
            RichTextBox75.TabIndex = 36;
            RichTextBox75.Text = "7 + 2 = 9";
            // 
            // RichTextBox76
            // 
            RichTextBox76.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox76.ForeColor = System.Drawing.Color.Blue;
            RichTextBox76.Location = new System.Drawing.Point(7, 47);
            RichTextBox76.Name = "RichTextBox76";
            RichTextBox76.ReadOnly = true;
            RichTextBox76.Size = new System.Drawing.Size(141, 35);
            RichTextBox76.TabIndex = 35;
            RichTextBox76.Text = "7 + 1 = 8";
            // 
            // RichTextBox77
            // 
            RichTextBox77.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox77.ForeColor = System.Drawing.Color.Blue;
            RichTextBox77.Location = new System.Drawing.Point(7, 6);
            RichTextBox77.Name = "RichTextBox77";
            RichTextBox77.ReadOnly = true;
            RichTextBox77.Size = new System.Drawing.Size(141, 35);
            RichTextBox77.TabIndex = 34;
            RichTextBox77.Text = "7 + 0 = 7";
            // 
            // TabPage8
            // 
            TabPage8.Controls.Add(RichTextBox78);
            TabPage8.Controls.Add(RichTextBox79);
            TabPage8.Controls.Add(RichTextBox80);
            TabPage8.Controls.Add(RichTextBox81);
            TabPage8.Controls.Add(RichTextBox82);
            TabPage8.Controls.Add(RichTextBox83);
            TabPage8.Controls.Add(RichTextBox84);
            TabPage8.Controls.Add(RichTextBox85);
            TabPage8.Controls.Add(RichTextBox86);
            TabPage8.Controls.Add(RichTextBox87);
            TabPage8.Controls.Add(RichTextBox88);
            TabPage8.Location = new System.Drawing.Point(54, 4);
            TabPage8.Name = "TabPage8";
            TabPage8.Size = new System.Drawing.Size(154, 457);
            TabPage8.TabIndex = 7;
            TabPage8.Text = "8";
            TabPage8.UseVisualStyleBackColor = true;
            // 
            // RichTextBox78
            // 
            RichTextBox78.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox78.ForeColor = System.Drawing.Color.Blue;
            RichTextBox78.Location = new System.Drawing.Point(7, 416);
            RichTextBox78.Name = "RichTextBox78";
            RichTextBox78.ReadOnly = true;
            RichTextBox78.Size = new System.Drawing.Size(141, 35);
            RichTextBox78.TabIndex = 44;
            RichTextBox78.Text = "8 + 10 = 18";
            // 
            // RichTextBox79
            // 
            RichTextBox79.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox79.ForeColor = System.Drawing.Color.Blue;
            RichTextBox79.Location = new System.Drawing.Point(7, 375);
            RichTextBox79.Name = "RichTextBox79";
            RichTextBox79.ReadOnly = true;
            RichTextBox79.Size = new System.Drawing.Size(141, 35);
            RichTextBox79.TabIndex = 43;
            RichTextBox79.Text = "8 + 9 = 17";
            // 
            // RichTextBox80
            // 
            RichTextBox80.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox80.ForeColor = System.Drawing.Color.Blue;
            RichTextBox80.Location = new System.Drawing.Point(7, 334);
            RichTextBox80.Name = "RichTextBox80";
            RichTextBox80.ReadOnly = true;
            RichTextBox80.Size = new System.Drawing.Size(141, 35);
            RichTextBox80.TabIndex = 42;
            RichTextBox80.Text = "8 + 8 = 16";
            // 
            // RichTextBox81
            // 
            RichTextBox81.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox81.ForeColor = System.Drawing.Color.Blue;
            RichTextBox81.Location = new System.Drawing.Point(7, 293);
            RichTextBox81.Name = "RichTextBox81";
            RichTextBox81.ReadOnly = true;
            RichTextBox81.Size = new System.Drawing.Size(141, 35);
            RichTextBox81.TabIndex = 41;
            RichTextBox81.Text = "8 + 7 = 15";
            // 
            // RichTextBox82
            // 
            RichTextBox82.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox82.ForeColor = System.Drawing.Color.Blue;
            RichTextBox82.Location = new System.Drawing.Point(7, 252);
            RichTextBox82.Name = "RichTextBox82";
            RichTextBox82.ReadOnly = true;
            RichTextBox82.Size = new System.Drawing.Size(141, 35);
            RichTextBox82.TabIndex = 40;
            RichTextBox82.Text = "8 + 6 = 14";
            // 
            // RichTextBox83
            // 
            RichTextBox83.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox83.ForeColor = System.Drawing.Color.Blue;
            RichTextBox83.Location = new System.Drawing.Point(7, 211);
            RichTextBox83.Name = "RichTextBox83";
            RichTextBox83.ReadOnly = true;
            RichTextBox83.Size = new System.Drawing.Size(141, 35);
            RichTextBox83.TabIndex = 39;
            RichTextBox83.Text = "8 + 5 = 13";
            // 
            // RichTextBox84
            // 
            RichTextBox84.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox84.ForeColor = System.Drawing.Color.Blue;
            RichTextBox84.Location = new System.Drawing.Point(7, 170);
            RichTextBox84.Name = "RichTextBox84";
            RichTextBox84.ReadOnly = true;
            RichTextBox84.Size = new System.Drawing.Size(141, 35);
            RichTextBox84.TabIndex = 38;
            RichTextBox84.Text = "8 + 4 = 12";
            // 
            // RichTextBox85
            // 
            RichTextBox85.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox85.ForeColor = System.Drawing.Color.Blue;
            RichTextBox85.Location = new System.Drawing.Point(7, 129);
            RichTextBox85.Name = "RichTextBox85";
            RichTextBox85.ReadOnly = true;
            RichTextBox85.Size = new System.Drawing.Size(141, 35);
            RichTextBox85.TabIndex = 37;
            RichTextBox85.Text = "8 + 3 = 11";
            // 
            // RichTextBox86
            // 
            RichTextBox86.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox86.ForeColor = System.Drawing.Color.Blue;
            RichTextBox86.Location = new System.Drawing.Point(7, 88);
            RichTextBox86.Name = "RichTextBox86";
            RichTextBox86.ReadOnly = true;
            RichTextBox86.Size = new System.Drawing.Size(141, 35);
            RichTextBox86.TabIndex = 36;
            RichTextBox86.Text = "8 + 2 = 10";
            // 
            // RichTextBox87
            // 
            RichTextBox87.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox87.ForeColor = System.Drawing.Color.Blue;
            RichTextBox87.Location = new System.Drawing.Point(7, 47);
            RichTextBox87.Name = "RichTextBox87";
            RichTextBox87.ReadOnly = true;
            RichTextBox87.Size = new System.Drawing.Size(141, 35);
            RichTextBox87.TabIndex = 35;
            RichTextBox87.Text = "8 + 1 = 9";
            // 
            // RichTextBox88
            // 
            RichTextBox88.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox88.ForeColor = System.Drawing.Color.Blue;
            RichTextBox88.Location = new System.Drawing.Point(7, 6);
            RichTextBox88.Name = "RichTextBox88";
            RichTextBox88.ReadOnly = true;
            RichTextBox88.Size = new System.Drawing.Size(141, 35);
            RichTextBox88.TabIndex = 34;
            RichTextBox88.Text = "8 + 0 = 8";
            // 
            // TabPage9
            // 
            TabPage9.Controls.Add(RichTextBox89);
            TabPage9.Controls.Add(RichTextBox90);
            TabPage9.Controls.Add(RichTextBox91);
            TabPage9.Controls.Add(RichTextBox92);
            TabPage9.Controls.Add(RichTextBox93);
            TabPage9.Controls.Add(RichTextBox94);
            TabPage9.Controls.Add(RichTextBox95);
            TabPage9.Controls.Add(RichTextBox96);
            TabPage9.Controls.Add(RichTextBox97);
            TabPage9.Controls.Add(RichTextBox98);
            TabPage9.Controls.Add(RichTextBox99);
            TabPage9.Location = new System.Drawing.Point(54, 4);
            TabPage9.Name = "TabPage9";
            TabPage9.Size = new System.Drawing.Size(154, 457);
            TabPage9.TabIndex = 8;
            TabPage9.Text = "9";
            TabPage9.UseVisualStyleBackColor = true;
            // 
            // RichTextBox89
            // 
            RichTextBox89.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox89.ForeColor = System.Drawing.Color.Blue;
            RichTextBox89.Location = new System.Drawing.Point(7, 416);
            RichTextBox89.Name = "RichTextBox89";
            RichTextBox89.ReadOnly = true;
            RichTextBox89.Size = new System.Drawing.Size(141, 35);
            RichTextBox89.TabIndex = 44;
            RichTextBox89.Text = "9 + 10 = 19";
            // 
            // RichTextBox90
            // 
            RichTextBox90.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox90.ForeColor = System.Drawing.Color.Blue;
            RichTextBox90.Location = new System.Drawing.Point(7, 375);
            RichTextBox90.Name = "RichTextBox90";
            RichTextBox90.ReadOnly = true;
            RichTextBox90.Size = new System.Drawing.Size(141, 35);
            RichTextBox90.TabIndex = 43;
            RichTextBox90.Text = "9 + 9 = 18";
            // 
            // RichTextBox91
            // 
            RichTextBox91.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox91.ForeColor = System.Drawing.Color.Blue;
            RichTextBox91.Location = new System.Drawing.Point(7, 334);
            RichTextBox91.Name = "RichTextBox91";
            RichTextBox91.ReadOnly = true;
            RichTextBox91.Size = new System.Drawing.Size(141, 35);
            RichTextBox91.TabIndex = 42;
            RichTextBox91.Text = "9 + 8 = 17";
            // 
            // RichTextBox92
            // 
            RichTextBox92.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox92.ForeColor = System.Drawing.Color.Blue;
            RichTextBox92.Location = new System.Drawing.Point(7, 293);
            RichTextBox92.Name = "RichTextBox92";
            RichTextBox92.ReadOnly = true;
            RichTextBox92.Size = new System.Drawing.Size(141, 35);
            RichTextBox92.TabIndex = 41;
            RichTextBox92.Text = "9 + 7 = 16";
            // 
            // RichTextBox93
            // 
            RichTextBox93.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox93.ForeColor = System.Drawing.Color.Blue;
            RichTextBox93.Location = new System.Drawing.Point(7, 252);
            RichTextBox93.Name = "RichTextBox93";
            RichTextBox93.ReadOnly = true;
            RichTextBox93.Size = new System.Drawing.Size(141, 35);
            RichTextBox93.TabIndex = 40;
            RichTextBox93.Text = "9 + 6 = 15";
            // 
            // RichTextBox94
            // 
            RichTextBox94.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox94.ForeColor = System.Drawing.Color.Blue;
            RichTextBox94.Location = new System.Drawing.Point(7, 211);
            RichTextBox94.Name = "RichTextBox94";
            RichTextBox94.ReadOnly = true;
            RichTextBox94.Size = new System.Drawing.Size(141, 35);
            RichTextBox94.TabIndex = 39;
            RichTextBox94.Text = "9 + 5 = 14";
            // 
            // RichTextBox95
            // 
            RichTextBox95.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox95.ForeColor = System.Drawing.Color.Blue;
            RichTextBox95.Location = new System.Drawing.Point(7, 170);
            RichTextBox95.Name = "RichTextBox95";
            RichTextBox95.ReadOnly = true;
            RichTextBox95.Size = new System.Drawing.Size(141, 35);
            RichTextBox95.TabIndex = 38;
            RichTextBox95.Text = "9 + 4 = 13";
            // 
            // RichTextBox96
            // 
            RichTextBox96.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox96.ForeColor = System.Drawing.Color.Blue;
            RichTextBox96.Location = new System.Drawing.Point(7, 129);
            RichTextBox96.Name = "RichTextBox96";
            RichTextBox96.ReadOnly = true;
            RichTextBox96.Size = new System.Drawing.Size(141, 35);
            RichTextBox96.TabIndex = 37;
            RichTextBox96.Text = "9 + 3 = 12";
            // 
            // RichTextBox97
            // 
            RichTextBox97.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox97.ForeColor = System.Drawing.Color.Blue;
            RichTextBox97.Location = new System.Drawing.Point(7, 88);
            RichTextBox97.Name = "RichTextBox97";
            RichTextBox97.ReadOnly = true;
            RichTextBox97.Size = new System.Drawing.Size(141, 35);
            RichTextBox97.TabIndex = 36;
            RichTextBox97.Text = "9 + 2 = 11";
            // 
            // RichTextBox98
            // 
            RichTextBox98.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox98.ForeColor = System.Drawing.Color.Blue;
            RichTextBox98.Location = new System.Drawing.Point(7, 47);
            RichTextBox98.Name = "RichTextBox98";
            RichTextBox98.ReadOnly = true;
            RichTextBox98.Size = new System.Drawing.Size(141, 35);
            RichTextBox98.TabIndex = 35;
            RichTextBox98.Text = "9 + 1 = 10";
            // 
            // RichTextBox99
            // 
            RichTextBox99.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox99.ForeColor = System.Drawing.Color.Blue;
            RichTextBox99.Location = new System.Drawing.Point(7, 6);
            RichTextBox99.Name = "RichTextBox99";
            RichTextBox99.ReadOnly = true;
            RichTextBox99.Size = new System.Drawing.Size(141, 35);
            RichTextBox99.TabIndex = 34;
            RichTextBox99.Text = "9 + 0 = 9";
            // 
            // TabPage10
            // 
            TabPage10.Controls.Add(RichTextBox100);
            TabPage10.Controls.Add(RichTextBox101);
            TabPage10.Controls.Add(RichTextBox102);
            TabPage10.Controls.Add(RichTextBox103);
            TabPage10.Controls.Add(RichTextBox104);
            TabPage10.Controls.Add(RichTextBox105);
            TabPage10.Controls.Add(RichTextBox106);
            TabPage10.Controls.Add(RichTextBox107);
            TabPage10.Controls.Add(RichTextBox108);
            TabPage10.Controls.Add(RichTextBox109);
            TabPage10.Controls.Add(RichTextBox110);
            TabPage10.Location = new System.Drawing.Point(54, 4);
            TabPage10.Name = "TabPage10";
            TabPage10.Size = new System.Drawing.Size(154, 457);
            TabPage10.TabIndex = 9;
            TabPage10.Text = "10";
            TabPage10.UseVisualStyleBackColor = true;
            // 
            // RichTextBox100
            // 
            RichTextBox100.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox100.ForeColor = System.Drawing.Color.Blue;
            RichTextBox100.Location = new System.Drawing.Point(7, 416);
            RichTextBox100.Name = "RichTextBox100";
            RichTextBox100.ReadOnly = true;
            RichTextBox100.Size = new System.Drawing.Size(141, 35);
            RichTextBox100.TabIndex = 44;
            RichTextBox100.Text = "10 + 10 = 20";
            // 
            // RichTextBox101
            // 
            RichTextBox101.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox101.ForeColor = System.Drawing.Color.Blue;
            RichTextBox101.Location = new System.Drawing.Point(7, 375);
            RichTextBox101.Name = "RichTextBox101";
            RichTextBox101.ReadOnly = true;
            RichTextBox101.Size = new System.Drawing.Size(141, 35);
            RichTextBox101.TabIndex = 43;
            RichTextBox101.Text = "10 + 9 = 19";
            // 
            // RichTextBox102
            // 
            RichTextBox102.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox102.ForeColor = System.Drawing.Color.Blue;
            RichTextBox102.Location = new System.Drawing.Point(7, 334);
            RichTextBox102.Name = "RichTextBox102";
            RichTextBox102.ReadOnly = true;
            RichTextBox102.Size = new System.Drawing.Size(141, 35);
            RichTextBox102.TabIndex = 42;
            RichTextBox102.Text = "10 + 8 = 18";
            // 
            // RichTextBox103
            // 
            RichTextBox103.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox103.ForeColor = System.Drawing.Color.Blue;
            RichTextBox103.Location = new System.Drawing.Point(7, 293);
            RichTextBox103.Name = "RichTextBox103";
            RichTextBox103.ReadOnly = true;
            RichTextBox103.Size = new System.Drawing.Size(141, 35);
            RichTextBox103.TabIndex = 41;
            RichTextBox103.Text = "10 + 7 = 17";
            // 
            // RichTextBox104
            // 
            RichTextBox104.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox104.ForeColor = System.Drawing.Color.Blue;
            RichTextBox104.Location = new System.Drawing.Point(7, 252);
            RichTextBox104.Name = "RichTextBox104";
            RichTextBox104.ReadOnly = true;
            RichTextBox104.Size = new System.Drawing.Size(141, 35);
            RichTextBox104.TabIndex = 40;
            RichTextBox104.Text = "10 + 6 = 16";
            // 
            // RichTextBox105
            // 
            RichTextBox105.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox105.ForeColor = System.Drawing.Color.Blue;
            RichTextBox105.Location = new System.Drawing.Point(7, 211);
            RichTextBox105.Name = "RichTextBox105";
            RichTextBox105.ReadOnly = true;
            RichTextBox105.Size = new System.Drawing.Size(141, 35);
            RichTextBox105.TabIndex = 39;
            RichTextBox105.Text = "10 + 5 = 15";
            // 
            // RichTextBox106
            // 
            RichTextBox106.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox106.ForeColor = System.Drawing.Color.Blue;
            RichTextBox106.Location = new System.Drawing.Point(7, 170);
            RichTextBox106.Name = "RichTextBox106";
            RichTextBox106.ReadOnly = true;
            RichTextBox106.Size = new System.Drawing.Size(141, 35);
            RichTextBox106.TabIndex = 38;
            RichTextBox106.Text = "10 + 4 = 14";
            // 
            // RichTextBox107
            // 
            RichTextBox107.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox107.ForeColor = System.Drawing.Color.Blue;
            RichTextBox107.Location = new System.Drawing.Point(7, 129);
            RichTextBox107.Name = "RichTextBox107";
            RichTextBox107.ReadOnly = true;
            RichTextBox107.Size = new System.Drawing.Size(141, 35);
            RichTextBox107.TabIndex = 37;
            RichTextBox107.Text = "10 + 3 = 13";
            // 
            // RichTextBox108
            // 
            RichTextBox108.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox108.ForeColor = System.Drawing.Color.Blue;
            RichTextBox108.Location = new System.Drawing.Point(7, 88);
            RichTextBox108.Name = "RichTextBox108";
            RichTextBox108.ReadOnly = true;
            RichTextBox108.Size = new System.Drawing.Size(141, 35);
            RichTextBox108.TabIndex = 36;
            RichTextBox108.Text = "10 + 2 = 12";
            // 
            // RichTextBox109
            // 
            RichTextBox109.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox109.ForeColor = System.Drawing.Color.Blue;
            RichTextBox109.Location = new System.Drawing.Point(7, 47);
            RichTextBox109.Name = "RichTextBox109";
            RichTextBox109.ReadOnly = true;
            RichTextBox109.Size = new System.Drawing.Size(141, 35);
            RichTextBox109.TabIndex = 35;
            RichTextBox109.Text = "10 + 1 = 11";
            // 
            // RichTextBox110
            // 
            RichTextBox110.Font = new System.Drawing.Font("Arial", 18F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            RichTextBox110.ForeColor = System.Drawing.Color.Blue;
            RichTextBox110.Location = new System.Drawing.Point(7, 6);
            RichTextBox110.Name = "RichTextBox110";
            RichTextBox110.ReadOnly = true;
            RichTextBox110.Size = new System.Drawing.Size(141, 35);
            RichTextBox110.TabIndex = 34;
            RichTextBox110.Text = "10 + 0 = 10";
            // 
            // Button1
            // 
            Button1.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            Button1.Location = new System.Drawing.Point(81, 12);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(59, 29);
            Button1.TabIndex = 1;
            Button1.Text = "Lire";
            Button1.UseVisualStyleBackColor = true;
            // 
            // Button2
            // 
            Button2.Font = new System.Drawing.Font("Arial", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)0);
            Button2.Location = new System.Drawing.Point(146, 12);
            Button2.Name = "Button2";
            Button2.Size = new System.Drawing.Size(59, 29);
            Button2.TabIndex = 11;
            Button2.Text = "Stop";
            Button2.UseVisualStyleBackColor = true;
            // 
            // PictureBox1
            // 
            PictureBox1.Image = (System.Drawing.Image)resources.GetObject("PictureBox1.Image");
            PictureBox1.Location = new System.Drawing.Point(9, 2);
            PictureBox1.Name = "PictureBox1";
            PictureBox1.Size = new System.Drawing.Size(37, 39);
            PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            PictureBox1.TabIndex = 12;
            PictureBox1.TabStop = false;
            // 
            // TablesAddition
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(252, 517);
            Controls.Add(PictureBox1);
            Controls.Add(Button2);
            Controls.Add(TabControl1);
            Controls.Add(Button1);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            Name = "TablesAddition";
            Text = "Tables Addition";
            TopMost = true;
            TabControl1.ResumeLayout(false);
            TabPage1.ResumeLayout(false);
            TabPage2.ResumeLayout(false);
            TabPage3.ResumeLayout(false);
            TabPage4.ResumeLayout(false);
            TabPage5.ResumeLayout(false);
            TabPage6.ResumeLayout(false);
            TabPage7.ResumeLayout(false);
            TabPage8.ResumeLayout(false);
            TabPage9.ResumeLayout(false);
            TabPage10.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)PictureBox1).EndInit();
            ResumeLayout(false);
        }

        /// <summary>
        /// Wrapper around _TabControl1; its getter is plain and its setter keeps DrawItem attached
        /// to whichever tab control is current.
        /// </summary>
        internal virtual TabControl TabControl1
        {
            get
            {
                return _TabControl1;
            }

            // Synchronized locks the form instance for the whole setter, so the unhook-assign-hook
            // sequence cannot interleave with another setter call on the same form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A delegate to the same method on the same form compares equal to the one
                // attached earlier, so the -= below finds and removes it.
                DrawItemEventHandler value_DrawItem = TabControl1_DrawItem;
                // Null check covers the first assignment, made from InitializeComponent when no
                // control is held yet.
                if (_TabControl1 != null)
                {
                    // Detaching from the old control keeps it from still calling
                    // TabControl1_DrawItem after it is replaced.
                    _TabControl1.DrawItem -= value_DrawItem;
                }

                // Store the new control before hooking it so the field and the subscription always
                // refer to the same object.
                _TabControl1 = value;
                if (_TabControl1 != null)
                {
                    // With DrawMode set to OwnerDrawFixed, this subscription is what paints the
                    // tab captions; without it the tabs would show no text.
                    _TabControl1.DrawItem += value_DrawItem;
                }
            }
        }

        /// <summary>
        /// Plain wrapper for the first page (caption "1"); no handler is tied to pages, so the
        /// setter only stores the value.
        /// </summary>
        internal virtual TabPage TabPage1
        {
            get
            {
                return _TabPage1;
            }

            // The lock is on the form instance here as in every setter of this file, even though
            // only the field is written.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage1 = value;
            }
        }

        /// <summary>
        /// Wrapper for page "2"; same pattern as the other pages, setter stores only.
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
        /// Wrapper for the last page, caption "10", whose boxes are RichTextBox100 to
        /// RichTextBox110.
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
        /// Wrapper for the "1 + 0 = 1" box; reading the boxes aloud goes through the page's
        /// Controls collection, not these properties.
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
        /// Wrapper around _Button1 that moves the Click handler from the old button to the new one,
        /// in the same way as TabControl1.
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
                // The Click delegate for Button1_Click, built fresh on each set; equality by
                // target and method lets the removal below work.
                EventHandler value_Click = Button1_Click;
                if (_Button1 != null)
                {
                    // Unsubscribe from the previous button so it stops triggering speech after
                    // being replaced.
                    _Button1.Click -= value_Click;
                }

                _Button1 = value;
                if (_Button1 != null)
                {
                    // This subscription, made when InitializeComponent assigns the button, is what
                    // connects "Lire" to Button1_Click.
                    _Button1.Click += value_Click;
                }
            }
        }

        /// <summary>
        /// Wrapper for the "1 + 9 = 10" box on page 1, the second-to-last row.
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
        /// Wrapper around _Button2 that moves the Click handler, so "Stop" reaches Button2_Click.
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
                // Delegate for Button2_Click, compared by method and target when removed below.
                EventHandler value_Click = Button2_Click;
                if (_Button2 != null)
                {
                    _Button2.Click -= value_Click;
                }

                _Button2 = value;
                if (_Button2 != null)
                {
                    // Attached when InitializeComponent assigns the button; this is the only link
                    // between "Stop" and the synthesizer cancel.
                    _Button2.Click += value_Click;
                }
            }
        }

        /// <summary>
        /// Wrapper for "2 + 9 = 11" on page 2.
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
        /// Wrapper for "1 + 10 = 11", the bottom row of page 1 even though its number is 41.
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

        /// <summary>
        /// Wrapper for "2 + 10 = 12", the bottom row of page 2.
        /// </summary>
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

        /// <summary>
        /// Wrapper for "3 + 9 = 12" on page 3.
        /// </summary>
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

        /// <summary>
        /// Wrapper for "4 + 10 = 14", the bottom row of page 4.
        /// </summary>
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
        /// Wrapper for "5 + 10 = 15"; from page 5 on, the first box of each block of eleven is the
        /// bottom row.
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

        /// <summary>
        /// Wrapper for "6 + 10 = 16", first of page 6's block.
        /// </summary>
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

        /// <summary>
        /// Wrapper for "7 + 10 = 17", first of page 7's block.
        /// </summary>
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

        /// <summary>
        /// Wrapper for "8 + 10 = 18", first of page 8's block.
        /// </summary>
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

        /// <summary>
        /// Wrapper for "9 + 10 = 19", first of page 9's block.
        /// </summary>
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
        /// Wrapper for "10 + 10 = 20", first of page 10's block.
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

        /// <summary>
        /// Wrapper for "10 + 0 = 10", the top row of the last page and the last box created.
        /// </summary>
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
        /// Wrapper around _PictureBox1 that moves the Click handler, so clicking the image opens
        /// the about window.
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
                // Delegate for PictureBox1_Click; equal delegates let the -= below remove the one
                // added earlier.
                EventHandler value_Click = PictureBox1_Click;
                if (_PictureBox1 != null)
                {
                    _PictureBox1.Click -= value_Click;
                }

                _PictureBox1 = value;
                if (_PictureBox1 != null)
                {
                    // Hooked when InitializeComponent assigns the picture box.
                    _PictureBox1.Click += value_Click;
                }
            }
        }

        /// <summary>
        /// Index of the tab item most recently drawn, written by TabControl1_DrawItem.
        /// </summary>
        private int index1;
        /// <summary>
        /// The tab control that most recently raised DrawItem, kept in a field and overwritten on
        /// each draw.
        /// </summary>
        private TabControl ctlTab;
        /// <summary>
        /// Runs once per tab header each time the strip paints: it draws the caption, then
        /// recolours every box on that header's page, so colours are reapplied on each repaint.
        /// </summary>
        private void TabControl1_DrawItem(object sender, DrawItemEventArgs e)
        {
            // The sender is the tab control whose item is being drawn; in this form that is always
            // TabControl1.
            ctlTab = (TabControl)sender;
            index1 = e.Index;
            Graphics g = e.Graphics;
            int sglX;
            int sglY;
            SizeF size;
            string ch;
            // The caption comes from the page's Text, "1" to "10".
            ch = ctlTab.TabPages[e.Index].Text;
            // The measured height is used to centre the caption vertically in the header
            // rectangle.
            size = g.MeasureString(ch, ctlTab.Font);
            // Centres the text: for a header with Top 4 and Height 40 and a text height of 22, Y
            // is 4 + (40 - 22) / 2 = 13; checked makes an out-of-range value throw instead of
            // wrapping.
            sglY = checked((int)Math.Round((e.Bounds.Top + (e.Bounds.Height - size.Height) / 2f)));
            // The caption is placed 6 pixels in from the header's left edge rather than centred
            // horizontally.
            sglX = checked(e.Bounds.Left + 6);
            // Drawn in black with the tab control's bold 14.25 point Arial; nothing else is
            // painted, so the header background is left as the control drew it.
            g.DrawString(ch, ctlTab.Font, Brushes.Black, sglX, sglY);
            RichTextBox t;
            {
                // The page that belongs to the header being drawn; only its boxes are recoloured
                // in this call.
                var withBlock = ctlTab.TabPages[e.Index];
                // Controls are visited in the order they were added; the type test below skips
                // anything that is not a rich text box.
                foreach (var ctl in withBlock.Controls)
                {
                    if (ctl is RichTextBox)
                    {
                        t = (RichTextBox)ctl;
                        // Tokens in each box are separated by single spaces, as in "1 + 9 = 10".
                        const char pSep = ' ';
                        int ind;
                        // Find returns the first match or -1; each box holds a single "+", so this
                        // is the operator, which is turned black over the blue text.
                        ind = t.Find("+", RichTextBoxFinds.None);
                        if (ind >= 0)
                        {
                            // Select then SelectionColor colours just that character; the box
                            // stays read-only because only formatting changes.
                            t.Select(ind, 1);
                            t.SelectionColor = Color.Black;
                        }

                        // Same step for the single "=" sign.
                        ind = t.Find("=", RichTextBoxFinds.None);
                        if (ind >= 0)
                        {
                            t.Select(ind, 1);
                            t.SelectionColor = Color.Black;
                        }

                        // "1 + 9 = 10" splits into "1", "+", "9", "=", "10"; the loop below walks
                        // these tokens while keeping a character offset in step.
                        string[] operations = t.Text.Split(pSep);
                        // plIndex is the character offset where the current token starts in the
                        // box text.
                        int plIndex = 0;
                        int sI;
                        // UBound gives the last index, so the loop covers every token, 0 through
                        // Length - 1.
                        var loopTo = Information.UBound(operations, 1);
                        for (sI = 0; sI <= loopTo; sI++)
                        {
                            // Only two-character tokens are marked, and their first character, the
                            // tens digit, turns red; for "1 + 9 = 10" the offset reaches 8 at "10"
                            // and the "1" at index 8 is coloured.
                            if (Strings.Len(operations[sI]) == 2)
                            {
                                // For "10 + 10 = 20" the red characters fall at 0, 5 and 10: the
                                // "1" of each "10" and the "2" of "20".
                                t.Select(plIndex, 1);
                                t.SelectionColor = Color.Red;
                                // Skips the two characters of the token plus the following space,
                                // landing on the next token's start.
                                plIndex = checked(plIndex + 3);
                            }
                            else
                            {
                                // A one-character token plus its space advances the offset by 2;
                                // these two advances keep plIndex exact for the one- and
                                // two-character tokens these boxes hold.
                                plIndex = checked(plIndex + 2);
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Places the form at the bottom-left of the primary screen once, when it first loads.
        /// </summary>
        private void TablesAddition_Load(object sender, EventArgs e)
        {
            double screenHeight;
            // The working area leaves out the taskbar, so the form ends up just above a bottom
            // taskbar instead of under it.
            screenHeight = Screen.PrimaryScreen.WorkingArea.Height;
            // Two pixels from the left edge of the screen.
            Left = 2;
            // Bottom-aligns the form: with a working area 1040 high and a form 556 high, Top
            // becomes 484; checked and Math.Round turn the double back into an int and throw on
            // overflow.
            Top = checked((int)Math.Round(screenHeight - Height));
        }

        /// <summary>
        /// Reads the eleven sums of the selected tab aloud in ascending order by queuing one prompt
        /// per box, then returns at once while speech plays.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            int i;
            // Slots for the boxes of one page, filled by position; slots 0 to 10 are used, one per
            // row.
            var controls = new Control[12];
            // Rate runs from -10 to 10 with 0 as normal, so -2 speaks a little slower than normal.
            speaker.Rate = -2;
            // Volume runs from 0 to 100; 100 is the loudest the synthesizer allows.
            speaker.Volume = 100;
            RichTextBox t;
            // The exact installed voice name that SelectVoice must match; if no voice of this name
            // is installed, SelectVoice throws and the catch below runs.
            string sSp = "Microsoft Server Speech Text to Speech Voice (fr-FR, Hortense)";
            // Speech is sent to the system's default output device, set again on every click.
            speaker.SetOutputToDefaultAudioDevice();
            // Any exception in the block, not only a missing voice, ends in the same message box.
            try
            {
                speaker.SelectVoice(sSp);
                // Start at the last slot because the boxes are enumerated bottom row first.
                i = 10;
                // Each page's boxes were added "+ 10" row first and "+ 0" row last, so enumeration
                // yields them in descending order of the second addend.
                foreach (var ctl in TabControl1.TabPages[TabControl1.SelectedIndex].Controls)
                {
                    if (ctl is RichTextBox)
                    {
                        // Storing from slot 10 down puts "n + 0" in slot 0 and "n + 10" in slot
                        // 10; with exactly eleven boxes i ends at -1 and is not used again, while
                        // a twelfth box would index -1 and throw into the catch.
                        controls[i] = (Control)ctl;
                        i = checked(i - 1);
                    }
                }

                // Walks the slots in ascending order, so the table is spoken from "n + 0" up to "n
                // + 10".
                for (i = 0; i <= 10; i++)
                {
                    t = (RichTextBox)controls[i];
                    // SpeakAsync queues each text and returns without waiting; the prompts play
                    // one after another in queue order, and clicking again adds eleven more behind
                    // them.
                    speaker.SpeakAsync(t.Text);
                }
            }
            catch (Exception)
            {
                // Shown for any failure in the try block; the message says the voice is not
                // installed and the table cannot be read.
                Interaction.MsgBox("La voix d'Hortense n'est pas installée. Impossible de lire la table");
            }
        }

        /// <summary>
        /// Stops reading by clearing the shared synthesizer's queue.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            // Cancels the prompt being spoken and every prompt still waiting that was queued with
            // SpeakAsync.
            speaker.SpeakAsyncCancelAll();
        }

        /// <summary>
        /// Opens the about window when the image is clicked.
        /// </summary>
        private void PictureBox1_Click(object sender, EventArgs e)
        {
            // Uses the project's default form instance, shown without blocking this form; repeated
            // clicks show that same instance.
            MyProject.Forms.AboutBox1.Show();
        }
    }
}
