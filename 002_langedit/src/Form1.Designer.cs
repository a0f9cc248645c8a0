using System.Windows.Forms;
namespace langedit
{
	public partial class Form1 : System.Windows.Forms.Form
	{
		[System.Diagnostics.DebuggerStepThrough()]
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.NumericUpDown1 = new System.Windows.Forms.NumericUpDown();
			this.GroupBox1 = new System.Windows.Forms.GroupBox();
			this.RadioButton9 = new System.Windows.Forms.RadioButton();
			this.RadioButton8 = new System.Windows.Forms.RadioButton();
			this.TextBox48 = new System.Windows.Forms.TextBox();
			this.Label47 = new System.Windows.Forms.Label();
			this.RadioButton7 = new System.Windows.Forms.RadioButton();
			this.RadioButton6 = new System.Windows.Forms.RadioButton();
			this.RadioButton5 = new System.Windows.Forms.RadioButton();
			this.Button7 = new System.Windows.Forms.Button();
			this.RadioButton4 = new System.Windows.Forms.RadioButton();
			this.RadioButton3 = new System.Windows.Forms.RadioButton();
			this.RadioButton2 = new System.Windows.Forms.RadioButton();
			this.RadioButton1 = new System.Windows.Forms.RadioButton();
			this.Label2 = new System.Windows.Forms.Label();
			this.TextBox8 = new System.Windows.Forms.TextBox();
			this.Label8 = new System.Windows.Forms.Label();
			this.TextBox4 = new System.Windows.Forms.TextBox();
			this.Label4 = new System.Windows.Forms.Label();
			this.TextBox3 = new System.Windows.Forms.TextBox();
			this.Label3 = new System.Windows.Forms.Label();
			this.TextBox1 = new System.Windows.Forms.TextBox();
			this.Label1 = new System.Windows.Forms.Label();
			this.GroupBox4 = new System.Windows.Forms.GroupBox();
			this.GroupBox6 = new System.Windows.Forms.GroupBox();
			this.Label30 = new System.Windows.Forms.Label();
			this.Button13 = new System.Windows.Forms.Button();
			this.TrackBar1 = new System.Windows.Forms.TrackBar();
			this.Label34 = new System.Windows.Forms.Label();
			this.TextBox27 = new System.Windows.Forms.TextBox();
			this.Label33 = new System.Windows.Forms.Label();
			this.GroupBox5 = new System.Windows.Forms.GroupBox();
			this.Button4 = new System.Windows.Forms.Button();
			this.Button9 = new System.Windows.Forms.Button();
			this.Label31 = new System.Windows.Forms.Label();
			this.Label29 = new System.Windows.Forms.Label();
			this.NumericUpDown5 = new System.Windows.Forms.NumericUpDown();
			this.NumericUpDown4 = new System.Windows.Forms.NumericUpDown();
			this.GroupBox2 = new System.Windows.Forms.GroupBox();
			this.Label45 = new System.Windows.Forms.Label();
			this.Label46 = new System.Windows.Forms.Label();
			this.Label43 = new System.Windows.Forms.Label();
			this.Label44 = new System.Windows.Forms.Label();
			this.TextBox46 = new System.Windows.Forms.TextBox();
			this.TextBox47 = new System.Windows.Forms.TextBox();
			this.Label42 = new System.Windows.Forms.Label();
			this.TextBox34 = new System.Windows.Forms.TextBox();
			this.TextBox45 = new System.Windows.Forms.TextBox();
			this.Label41 = new System.Windows.Forms.Label();
			this.TextBox32 = new System.Windows.Forms.TextBox();
			this.TextBox33 = new System.Windows.Forms.TextBox();
			this.Label40 = new System.Windows.Forms.Label();
			this.TextBox30 = new System.Windows.Forms.TextBox();
			this.TextBox31 = new System.Windows.Forms.TextBox();
			this.Label37 = new System.Windows.Forms.Label();
			this.TextBox28 = new System.Windows.Forms.TextBox();
			this.TextBox29 = new System.Windows.Forms.TextBox();
			this.Label36 = new System.Windows.Forms.Label();
			this.TextBox25 = new System.Windows.Forms.TextBox();
			this.TextBox26 = new System.Windows.Forms.TextBox();
			this.Label32 = new System.Windows.Forms.Label();
			this.Label21 = new System.Windows.Forms.Label();
			this.Label28 = new System.Windows.Forms.Label();
			this.Label19 = new System.Windows.Forms.Label();
			this.Label20 = new System.Windows.Forms.Label();
			this.Button5 = new System.Windows.Forms.Button();
			this.TextBox21 = new System.Windows.Forms.TextBox();
			this.TextBox22 = new System.Windows.Forms.TextBox();
			this.Label15 = new System.Windows.Forms.Label();
			this.TextBox23 = new System.Windows.Forms.TextBox();
			this.TextBox24 = new System.Windows.Forms.TextBox();
			this.Label16 = new System.Windows.Forms.Label();
			this.TextBox17 = new System.Windows.Forms.TextBox();
			this.TextBox18 = new System.Windows.Forms.TextBox();
			this.Label13 = new System.Windows.Forms.Label();
			this.TextBox19 = new System.Windows.Forms.TextBox();
			this.TextBox20 = new System.Windows.Forms.TextBox();
			this.Label14 = new System.Windows.Forms.Label();
			this.TextBox13 = new System.Windows.Forms.TextBox();
			this.TextBox14 = new System.Windows.Forms.TextBox();
			this.Label11 = new System.Windows.Forms.Label();
			this.TextBox15 = new System.Windows.Forms.TextBox();
			this.TextBox16 = new System.Windows.Forms.TextBox();
			this.Label12 = new System.Windows.Forms.Label();
			this.TextBox9 = new System.Windows.Forms.TextBox();
			this.TextBox10 = new System.Windows.Forms.TextBox();
			this.Label9 = new System.Windows.Forms.Label();
			this.TextBox11 = new System.Windows.Forms.TextBox();
			this.TextBox12 = new System.Windows.Forms.TextBox();
			this.Label10 = new System.Windows.Forms.Label();
			this.TextBox6 = new System.Windows.Forms.TextBox();
			this.TextBox7 = new System.Windows.Forms.TextBox();
			this.Label7 = new System.Windows.Forms.Label();
			this.TextBox5 = new System.Windows.Forms.TextBox();
			this.TextBox2 = new System.Windows.Forms.TextBox();
			this.Label6 = new System.Windows.Forms.Label();
			this.Label5 = new System.Windows.Forms.Label();
			this.NumericUpDown2 = new System.Windows.Forms.NumericUpDown();
			this.GroupBox3 = new System.Windows.Forms.GroupBox();
			this.Label18 = new System.Windows.Forms.Label();
			this.Label17 = new System.Windows.Forms.Label();
			this.Button6 = new System.Windows.Forms.Button();
			this.TextBox35 = new System.Windows.Forms.TextBox();
			this.TextBox36 = new System.Windows.Forms.TextBox();
			this.Label22 = new System.Windows.Forms.Label();
			this.TextBox37 = new System.Windows.Forms.TextBox();
			this.TextBox38 = new System.Windows.Forms.TextBox();
			this.Label23 = new System.Windows.Forms.Label();
			this.TextBox39 = new System.Windows.Forms.TextBox();
			this.TextBox40 = new System.Windows.Forms.TextBox();
			this.Label24 = new System.Windows.Forms.Label();
			this.TextBox41 = new System.Windows.Forms.TextBox();
			this.TextBox42 = new System.Windows.Forms.TextBox();
			this.Label25 = new System.Windows.Forms.Label();
			this.TextBox43 = new System.Windows.Forms.TextBox();
			this.TextBox44 = new System.Windows.Forms.TextBox();
			this.Label26 = new System.Windows.Forms.Label();
			this.Label27 = new System.Windows.Forms.Label();
			this.NumericUpDown3 = new System.Windows.Forms.NumericUpDown();
			this.Timer1 = new System.Windows.Forms.Timer(this.components);
			this.ListBox1 = new System.Windows.Forms.ListBox();
			this.SaveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
			this.OpenFileDialog1 = new System.Windows.Forms.OpenFileDialog();
			this.GroupBox7 = new System.Windows.Forms.GroupBox();
			this.Label38 = new System.Windows.Forms.Label();
			this.Label39 = new System.Windows.Forms.Label();
			this.NumericUpDown7 = new System.Windows.Forms.NumericUpDown();
			this.NumericUpDown8 = new System.Windows.Forms.NumericUpDown();
			this.GroupBox9 = new System.Windows.Forms.GroupBox();
			this.Button17 = new System.Windows.Forms.Button();
			this.Button18 = new System.Windows.Forms.Button();
			this.NumericUpDown6 = new System.Windows.Forms.NumericUpDown();
			this.Button16 = new System.Windows.Forms.Button();
			this.Button14 = new System.Windows.Forms.Button();
			this.Button8 = new System.Windows.Forms.Button();
			this.Button3 = new System.Windows.Forms.Button();
			this.Button1 = new System.Windows.Forms.Button();
			this.Button10 = new System.Windows.Forms.Button();
			this.Button2 = new System.Windows.Forms.Button();
			this.Button19 = new System.Windows.Forms.Button();
			this.Button12 = new System.Windows.Forms.Button();
			this.Button11 = new System.Windows.Forms.Button();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown1)).BeginInit();
			this.GroupBox1.SuspendLayout();
			this.GroupBox4.SuspendLayout();
			this.GroupBox6.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.TrackBar1)).BeginInit();
			this.GroupBox5.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown5)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown4)).BeginInit();
			this.GroupBox2.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown2)).BeginInit();
			this.GroupBox3.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown3)).BeginInit();
			this.GroupBox7.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown7)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown8)).BeginInit();
			this.GroupBox9.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown6)).BeginInit();
			this.SuspendLayout();
			//
			// NumericUpDown1
			//
			this.NumericUpDown1.Location = new System.Drawing.Point(10, 19);
			this.NumericUpDown1.Name = "NumericUpDown1";
			this.NumericUpDown1.Size = new System.Drawing.Size(169, 20);
			this.NumericUpDown1.TabIndex = 2;
			this.NumericUpDown1.Value = new decimal(new int[] { 1, 0, 0, 0 });
			//
			// GroupBox1
			//
			this.GroupBox1.Controls.Add(this.RadioButton9);
			this.GroupBox1.Controls.Add(this.RadioButton8);
			this.GroupBox1.Controls.Add(this.TextBox48);
			this.GroupBox1.Controls.Add(this.Label47);
			this.GroupBox1.Controls.Add(this.RadioButton7);
			this.GroupBox1.Controls.Add(this.RadioButton6);
			this.GroupBox1.Controls.Add(this.RadioButton5);
			this.GroupBox1.Controls.Add(this.Button7);
			this.GroupBox1.Controls.Add(this.RadioButton4);
			this.GroupBox1.Controls.Add(this.RadioButton3);
			this.GroupBox1.Controls.Add(this.RadioButton2);
			this.GroupBox1.Controls.Add(this.RadioButton1);
			this.GroupBox1.Controls.Add(this.Label2);
			this.GroupBox1.Controls.Add(this.TextBox8);
			this.GroupBox1.Controls.Add(this.Label8);
			this.GroupBox1.Controls.Add(this.TextBox4);
			this.GroupBox1.Controls.Add(this.Label4);
			this.GroupBox1.Controls.Add(this.TextBox3);
			this.GroupBox1.Controls.Add(this.Label3);
			this.GroupBox1.Controls.Add(this.TextBox1);
			this.GroupBox1.Controls.Add(this.Label1);
			this.GroupBox1.Location = new System.Drawing.Point(12, 12);
			this.GroupBox1.Name = "GroupBox1";
			this.GroupBox1.Size = new System.Drawing.Size(568, 185);
			this.GroupBox1.TabIndex = 3;
			this.GroupBox1.TabStop = false;
			this.GroupBox1.Text = "Cvar: 1";
			//
			// RadioButton9
			//
			this.RadioButton9.AutoSize = true;
			this.RadioButton9.Location = new System.Drawing.Point(509, 154);
			this.RadioButton9.Name = "RadioButton9";
			this.RadioButton9.Size = new System.Drawing.Size(51, 17);
			this.RadioButton9.TabIndex = 22;
			this.RadioButton9.TabStop = true;
			this.RadioButton9.Text = "Label";
			this.RadioButton9.UseVisualStyleBackColor = true;
			this.RadioButton9.Visible = false;
			//
			// RadioButton8
			//
			this.RadioButton8.AutoSize = true;
			this.RadioButton8.Location = new System.Drawing.Point(173, 154);
			this.RadioButton8.Name = "RadioButton8";
			this.RadioButton8.Size = new System.Drawing.Size(78, 17);
			this.RadioButton8.TabIndex = 21;
			this.RadioButton8.TabStop = true;
			this.RadioButton8.Text = "File browse";
			this.RadioButton8.UseVisualStyleBackColor = true;
			this.RadioButton8.Visible = false;
			//
			// TextBox48
			//
			this.TextBox48.Location = new System.Drawing.Point(292, 105);
			this.TextBox48.Name = "TextBox48";
			this.TextBox48.Size = new System.Drawing.Size(121, 20);
			this.TextBox48.TabIndex = 19;
			this.TextBox48.Visible = false;
			//
			// Label47
			//
			this.Label47.AutoSize = true;
			this.Label47.Location = new System.Drawing.Point(209, 108);
			this.Label47.Name = "Label47";
			this.Label47.Size = new System.Drawing.Size(79, 13);
			this.Label47.TabIndex = 20;
			this.Label47.Text = "Default value ()";
			this.Label47.Visible = false;
			//
			// RadioButton7
			//
			this.RadioButton7.AutoSize = true;
			this.RadioButton7.Location = new System.Drawing.Point(66, 154);
			this.RadioButton7.Name = "RadioButton7";
			this.RadioButton7.Size = new System.Drawing.Size(106, 17);
			this.RadioButton7.TabIndex = 18;
			this.RadioButton7.TabStop = true;
			this.RadioButton7.Text = "NumericUpDown";
			this.RadioButton7.UseVisualStyleBackColor = true;
			this.RadioButton7.Visible = false;
			//
			// RadioButton6
			//
			this.RadioButton6.AutoSize = true;
			this.RadioButton6.Location = new System.Drawing.Point(454, 131);
			this.RadioButton6.Name = "RadioButton6";
			this.RadioButton6.Size = new System.Drawing.Size(106, 17);
			this.RadioButton6.TabIndex = 17;
			this.RadioButton6.TabStop = true;
			this.RadioButton6.Text = "name+coloreditor";
			this.RadioButton6.UseVisualStyleBackColor = true;
			this.RadioButton6.Visible = false;
			//
			// RadioButton5
			//
			this.RadioButton5.AutoSize = true;
			this.RadioButton5.Location = new System.Drawing.Point(360, 131);
			this.RadioButton5.Name = "RadioButton5";
			this.RadioButton5.Size = new System.Drawing.Size(91, 17);
			this.RadioButton5.TabIndex = 16;
			this.RadioButton5.TabStop = true;
			this.RadioButton5.Text = "Folder browse";
			this.RadioButton5.UseVisualStyleBackColor = true;
			this.RadioButton5.Visible = false;
			//
			// Button7
			//
			this.Button7.Location = new System.Drawing.Point(7, 93);
			this.Button7.Name = "Button7";
			this.Button7.Size = new System.Drawing.Size(553, 78);
			this.Button7.TabIndex = 15;
			this.Button7.Text = "Save cvar to memory";
			this.Button7.UseVisualStyleBackColor = true;
			this.Button7.Visible = false;
			//
			// RadioButton4
			//
			this.RadioButton4.AutoSize = true;
			this.RadioButton4.Location = new System.Drawing.Point(303, 131);
			this.RadioButton4.Name = "RadioButton4";
			this.RadioButton4.Size = new System.Drawing.Size(51, 17);
			this.RadioButton4.TabIndex = 14;
			this.RadioButton4.TabStop = true;
			this.RadioButton4.Text = "Slider";
			this.RadioButton4.UseVisualStyleBackColor = true;
			this.RadioButton4.Visible = false;
			//
			// RadioButton3
			//
			this.RadioButton3.AutoSize = true;
			this.RadioButton3.Location = new System.Drawing.Point(216, 131);
			this.RadioButton3.Name = "RadioButton3";
			this.RadioButton3.Size = new System.Drawing.Size(88, 17);
			this.RadioButton3.TabIndex = 13;
			this.RadioButton3.TabStop = true;
			this.RadioButton3.Text = "Radiobuttons";
			this.RadioButton3.UseVisualStyleBackColor = true;
			this.RadioButton3.Visible = false;
			//
			// RadioButton2
			//
			this.RadioButton2.AutoSize = true;
			this.RadioButton2.Location = new System.Drawing.Point(135, 131);
			this.RadioButton2.Name = "RadioButton2";
			this.RadioButton2.Size = new System.Drawing.Size(75, 17);
			this.RadioButton2.TabIndex = 12;
			this.RadioButton2.TabStop = true;
			this.RadioButton2.Text = "Combobox";
			this.RadioButton2.UseVisualStyleBackColor = true;
			this.RadioButton2.Visible = false;
			//
			// RadioButton1
			//
			this.RadioButton1.AutoSize = true;
			this.RadioButton1.Checked = true;
			this.RadioButton1.Location = new System.Drawing.Point(66, 131);
			this.RadioButton1.Name = "RadioButton1";
			this.RadioButton1.Size = new System.Drawing.Size(63, 17);
			this.RadioButton1.TabIndex = 11;
			this.RadioButton1.TabStop = true;
			this.RadioButton1.Text = "Textbox";
			this.RadioButton1.UseVisualStyleBackColor = true;
			this.RadioButton1.Visible = false;
			//
			// Label2
			//
			this.Label2.AutoSize = true;
			this.Label2.Location = new System.Drawing.Point(6, 135);
			this.Label2.Name = "Label2";
			this.Label2.Size = new System.Drawing.Size(31, 13);
			this.Label2.TabIndex = 10;
			this.Label2.Text = "Type";
			this.Label2.Visible = false;
			//
			// TextBox8
			//
			this.TextBox8.Location = new System.Drawing.Point(66, 105);
			this.TextBox8.Name = "TextBox8";
			this.TextBox8.Size = new System.Drawing.Size(64, 20);
			this.TextBox8.TabIndex = 4;
			this.TextBox8.Text = "seta";
			this.TextBox8.Visible = false;
			//
			// Label8
			//
			this.Label8.AutoSize = true;
			this.Label8.Location = new System.Drawing.Point(6, 108);
			this.Label8.Name = "Label8";
			this.Label8.Size = new System.Drawing.Size(33, 13);
			this.Label8.TabIndex = 8;
			this.Label8.Text = "Prefix";
			this.Label8.Visible = false;
			//
			// TextBox4
			//
			this.TextBox4.Location = new System.Drawing.Point(65, 53);
			this.TextBox4.Name = "TextBox4";
			this.TextBox4.Size = new System.Drawing.Size(495, 20);
			this.TextBox4.TabIndex = 3;
			//
			// Label4
			//
			this.Label4.AutoSize = true;
			this.Label4.Location = new System.Drawing.Point(5, 56);
			this.Label4.Name = "Label4";
			this.Label4.Size = new System.Drawing.Size(60, 13);
			this.Label4.TabIndex = 6;
			this.Label4.Text = "Description";
			//
			// TextBox3
			//
			this.TextBox3.Location = new System.Drawing.Point(65, 30);
			this.TextBox3.Name = "TextBox3";
			this.TextBox3.Size = new System.Drawing.Size(495, 20);
			this.TextBox3.TabIndex = 1;
			//
			// Label3
			//
			this.Label3.AutoSize = true;
			this.Label3.Location = new System.Drawing.Point(6, 30);
			this.Label3.Name = "Label3";
			this.Label3.Size = new System.Drawing.Size(33, 13);
			this.Label3.TabIndex = 4;
			this.Label3.Text = "Label";
			//
			// TextBox1
			//
			this.TextBox1.Location = new System.Drawing.Point(105, 93);
			this.TextBox1.Name = "TextBox1";
			this.TextBox1.Size = new System.Drawing.Size(348, 20);
			this.TextBox1.TabIndex = 2;
			this.TextBox1.Visible = false;
			//
			// Label1
			//
			this.Label1.AutoSize = true;
			this.Label1.Location = new System.Drawing.Point(45, 96);
			this.Label1.Name = "Label1";
			this.Label1.Size = new System.Drawing.Size(29, 13);
			this.Label1.TabIndex = 0;
			this.Label1.Text = "Cvar";
			this.Label1.Visible = false;
			//
			// GroupBox4
			//
			this.GroupBox4.Controls.Add(this.GroupBox6);
			this.GroupBox4.Controls.Add(this.Label34);
			this.GroupBox4.Controls.Add(this.TextBox27);
			this.GroupBox4.Controls.Add(this.Label33);
			this.GroupBox4.Controls.Add(this.GroupBox5);
			this.GroupBox4.Controls.Add(this.Label31);
			this.GroupBox4.Controls.Add(this.Label29);
			this.GroupBox4.Controls.Add(this.NumericUpDown5);
			this.GroupBox4.Controls.Add(this.NumericUpDown4);
			this.GroupBox4.Location = new System.Drawing.Point(158, 552);
			this.GroupBox4.Name = "GroupBox4";
			this.GroupBox4.Size = new System.Drawing.Size(569, 254);
			this.GroupBox4.TabIndex = 8;
			this.GroupBox4.TabStop = false;
			this.GroupBox4.Text = "Slider settings";
			this.GroupBox4.Visible = false;
			//
			// GroupBox6
			//
			this.GroupBox6.Controls.Add(this.Label30);
			this.GroupBox6.Controls.Add(this.Button13);
			this.GroupBox6.Controls.Add(this.TrackBar1);
			this.GroupBox6.Location = new System.Drawing.Point(9, 127);
			this.GroupBox6.Name = "GroupBox6";
			this.GroupBox6.Size = new System.Drawing.Size(200, 100);
			this.GroupBox6.TabIndex = 11;
			this.GroupBox6.TabStop = false;
			this.GroupBox6.Text = "Test control";
			//
			// Label30
			//
			this.Label30.AutoSize = true;
			this.Label30.Location = new System.Drawing.Point(7, 70);
			this.Label30.Name = "Label30";
			this.Label30.Size = new System.Drawing.Size(0, 13);
			this.Label30.TabIndex = 11;
			//
			// Button13
			//
			this.Button13.Location = new System.Drawing.Point(13, 70);
			this.Button13.Name = "Button13";
			this.Button13.Size = new System.Drawing.Size(181, 23);
			this.Button13.TabIndex = 9;
			this.Button13.Text = "Update";
			this.Button13.UseVisualStyleBackColor = true;
			//
			// TrackBar1
			//
			this.TrackBar1.Location = new System.Drawing.Point(6, 19);
			this.TrackBar1.Name = "TrackBar1";
			this.TrackBar1.Size = new System.Drawing.Size(188, 45);
			this.TrackBar1.TabIndex = 10;
			//
			// Label34
			//
			this.Label34.AutoSize = true;
			this.Label34.Location = new System.Drawing.Point(178, 76);
			this.Label34.Name = "Label34";
			this.Label34.Size = new System.Drawing.Size(248, 13);
			this.Label34.TabIndex = 8;
			this.Label34.Text = "Example:  0,1(1/10)   0,5(half)  1(no change)   2(2x)";
			//
			// TextBox27
			//
			this.TextBox27.Location = new System.Drawing.Point(91, 70);
			this.TextBox27.Name = "TextBox27";
			this.TextBox27.ReadOnly = true;
			this.TextBox27.Size = new System.Drawing.Size(80, 20);
			this.TextBox27.TabIndex = 7;
			this.TextBox27.Text = "1";
			//
			// Label33
			//
			this.Label33.AutoSize = true;
			this.Label33.Location = new System.Drawing.Point(8, 73);
			this.Label33.Name = "Label33";
			this.Label33.Size = new System.Drawing.Size(48, 13);
			this.Label33.TabIndex = 6;
			this.Label33.Text = "Multiplier";
			//
			// GroupBox5
			//
			this.GroupBox5.Controls.Add(this.Button4);
			this.GroupBox5.Controls.Add(this.Button9);
			this.GroupBox5.Controls.Add(this.NumericUpDown1);
			this.GroupBox5.Location = new System.Drawing.Point(297, 235);
			this.GroupBox5.Name = "GroupBox5";
			this.GroupBox5.Size = new System.Drawing.Size(285, 77);
			this.GroupBox5.TabIndex = 13;
			this.GroupBox5.TabStop = false;
			this.GroupBox5.Text = "(select cvar by number)";
			this.GroupBox5.Visible = false;
			//
			// Button4
			//
			this.Button4.Location = new System.Drawing.Point(6, 46);
			this.Button4.Name = "Button4";
			this.Button4.Size = new System.Drawing.Size(86, 21);
			this.Button4.TabIndex = 6;
			this.Button4.Text = "Apply selected";
			this.Button4.UseVisualStyleBackColor = true;
			//
			// Button9
			//
			this.Button9.Location = new System.Drawing.Point(98, 46);
			this.Button9.Name = "Button9";
			this.Button9.Size = new System.Drawing.Size(81, 21);
			this.Button9.TabIndex = 12;
			this.Button9.Text = "Delete";
			this.Button9.UseVisualStyleBackColor = true;
			//
			// Label31
			//
			this.Label31.AutoSize = true;
			this.Label31.Location = new System.Drawing.Point(8, 49);
			this.Label31.Name = "Label31";
			this.Label31.Size = new System.Drawing.Size(80, 13);
			this.Label31.TabIndex = 4;
			this.Label31.Text = "Maximum value";
			//
			// Label29
			//
			this.Label29.AutoSize = true;
			this.Label29.Location = new System.Drawing.Point(8, 26);
			this.Label29.Name = "Label29";
			this.Label29.Size = new System.Drawing.Size(77, 13);
			this.Label29.TabIndex = 2;
			this.Label29.Text = "Minimum value";
			//
			// NumericUpDown5
			//
			this.NumericUpDown5.Enabled = false;
			this.NumericUpDown5.Location = new System.Drawing.Point(91, 47);
			this.NumericUpDown5.Maximum = new decimal(new int[] { 9999999, 0, 0, 0 });
			this.NumericUpDown5.Minimum = new decimal(new int[] { 99999999, 0, 0, int.MinValue });
			this.NumericUpDown5.Name = "NumericUpDown5";
			this.NumericUpDown5.ReadOnly = true;
			this.NumericUpDown5.Size = new System.Drawing.Size(80, 20);
			this.NumericUpDown5.TabIndex = 1;
			this.NumericUpDown5.Value = new decimal(new int[] { 10, 0, 0, 0 });
			//
			// NumericUpDown4
			//
			this.NumericUpDown4.Enabled = false;
			this.NumericUpDown4.Location = new System.Drawing.Point(91, 24);
			this.NumericUpDown4.Maximum = new decimal(new int[] { 9999999, 0, 0, 0 });
			this.NumericUpDown4.Minimum = new decimal(new int[] { 99999999, 0, 0, int.MinValue });
			this.NumericUpDown4.Name = "NumericUpDown4";
			this.NumericUpDown4.ReadOnly = true;
			this.NumericUpDown4.Size = new System.Drawing.Size(80, 20);
			this.NumericUpDown4.TabIndex = 0;
			this.NumericUpDown4.Value = new decimal(new int[] { 1, 0, 0, 0 });
			//
			// GroupBox2
			//
			this.GroupBox2.Controls.Add(this.Label45);
			this.GroupBox2.Controls.Add(this.Label46);
			this.GroupBox2.Controls.Add(this.Label43);
			this.GroupBox2.Controls.Add(this.Label44);
			this.GroupBox2.Controls.Add(this.TextBox46);
			this.GroupBox2.Controls.Add(this.TextBox47);
			this.GroupBox2.Controls.Add(this.Label42);
			this.GroupBox2.Controls.Add(this.TextBox34);
			this.GroupBox2.Controls.Add(this.TextBox45);
			this.GroupBox2.Controls.Add(this.Label41);
			this.GroupBox2.Controls.Add(this.TextBox32);
			this.GroupBox2.Controls.Add(this.TextBox33);
			this.GroupBox2.Controls.Add(this.Label40);
			this.GroupBox2.Controls.Add(this.TextBox30);
			this.GroupBox2.Controls.Add(this.TextBox31);
			this.GroupBox2.Controls.Add(this.Label37);
			this.GroupBox2.Controls.Add(this.TextBox28);
			this.GroupBox2.Controls.Add(this.TextBox29);
			this.GroupBox2.Controls.Add(this.Label36);
			this.GroupBox2.Controls.Add(this.TextBox25);
			this.GroupBox2.Controls.Add(this.TextBox26);
			this.GroupBox2.Controls.Add(this.Label32);
			this.GroupBox2.Controls.Add(this.Label21);
			this.GroupBox2.Controls.Add(this.Label28);
			this.GroupBox2.Controls.Add(this.Label19);
			this.GroupBox2.Controls.Add(this.Label20);
			this.GroupBox2.Controls.Add(this.Button5);
			this.GroupBox2.Controls.Add(this.TextBox21);
			this.GroupBox2.Controls.Add(this.TextBox22);
			this.GroupBox2.Controls.Add(this.Label15);
			this.GroupBox2.Controls.Add(this.TextBox23);
			this.GroupBox2.Controls.Add(this.TextBox24);
			this.GroupBox2.Controls.Add(this.Label16);
			this.GroupBox2.Controls.Add(this.TextBox17);
			this.GroupBox2.Controls.Add(this.TextBox18);
			this.GroupBox2.Controls.Add(this.Label13);
			this.GroupBox2.Controls.Add(this.TextBox19);
			this.GroupBox2.Controls.Add(this.TextBox20);
			this.GroupBox2.Controls.Add(this.Label14);
			this.GroupBox2.Controls.Add(this.TextBox13);
			this.GroupBox2.Controls.Add(this.TextBox14);
			this.GroupBox2.Controls.Add(this.Label11);
			this.GroupBox2.Controls.Add(this.TextBox15);
			this.GroupBox2.Controls.Add(this.TextBox16);
			this.GroupBox2.Controls.Add(this.Label12);
			this.GroupBox2.Controls.Add(this.TextBox9);
			this.GroupBox2.Controls.Add(this.TextBox10);
			this.GroupBox2.Controls.Add(this.Label9);
			this.GroupBox2.Controls.Add(this.TextBox11);
			this.GroupBox2.Controls.Add(this.TextBox12);
			this.GroupBox2.Controls.Add(this.Label10);
			this.GroupBox2.Controls.Add(this.TextBox6);
			this.GroupBox2.Controls.Add(this.TextBox7);
			this.GroupBox2.Controls.Add(this.Label7);
			this.GroupBox2.Controls.Add(this.TextBox5);
			this.GroupBox2.Controls.Add(this.TextBox2);
			this.GroupBox2.Controls.Add(this.Label6);
			this.GroupBox2.Controls.Add(this.Label5);
			this.GroupBox2.Controls.Add(this.NumericUpDown2);
			this.GroupBox2.Location = new System.Drawing.Point(388, 222);
			this.GroupBox2.Name = "GroupBox2";
			this.GroupBox2.Size = new System.Drawing.Size(568, 258);
			this.GroupBox2.TabIndex = 4;
			this.GroupBox2.TabStop = false;
			this.GroupBox2.Text = "Combobox settings";
			this.GroupBox2.Visible = false;
			//
			// Label45
			//
			this.Label45.AutoSize = true;
			this.Label45.Location = new System.Drawing.Point(532, 155);
			this.Label45.Name = "Label45";
			this.Label45.Size = new System.Drawing.Size(33, 13);
			this.Label45.TabIndex = 76;
			this.Label45.Text = "value";
			this.Label45.Visible = false;
			//
			// Label46
			//
			this.Label46.AutoSize = true;
			this.Label46.Location = new System.Drawing.Point(531, 97);
			this.Label46.Name = "Label46";
			this.Label46.Size = new System.Drawing.Size(33, 13);
			this.Label46.TabIndex = 75;
			this.Label46.Text = "value";
			this.Label46.Visible = false;
			//
			// Label43
			//
			this.Label43.AutoSize = true;
			this.Label43.Location = new System.Drawing.Point(532, 129);
			this.Label43.Name = "Label43";
			this.Label43.Size = new System.Drawing.Size(29, 13);
			this.Label43.TabIndex = 74;
			this.Label43.Text = "label";
			this.Label43.Visible = false;
			//
			// Label44
			//
			this.Label44.AutoSize = true;
			this.Label44.Location = new System.Drawing.Point(531, 71);
			this.Label44.Name = "Label44";
			this.Label44.Size = new System.Drawing.Size(29, 13);
			this.Label44.TabIndex = 73;
			this.Label44.Text = "label";
			this.Label44.Visible = false;
			//
			// TextBox46
			//
			this.TextBox46.Location = new System.Drawing.Point(439, 152);
			this.TextBox46.Name = "TextBox46";
			this.TextBox46.ReadOnly = true;
			this.TextBox46.Size = new System.Drawing.Size(86, 20);
			this.TextBox46.TabIndex = 72;
			this.TextBox46.Visible = false;
			//
			// TextBox47
			//
			this.TextBox47.Location = new System.Drawing.Point(439, 126);
			this.TextBox47.Name = "TextBox47";
			this.TextBox47.Size = new System.Drawing.Size(86, 20);
			this.TextBox47.TabIndex = 71;
			this.TextBox47.Visible = false;
			//
			// Label42
			//
			this.Label42.AutoSize = true;
			this.Label42.Location = new System.Drawing.Point(418, 129);
			this.Label42.Name = "Label42";
			this.Label42.Size = new System.Drawing.Size(19, 13);
			this.Label42.TabIndex = 70;
			this.Label42.Text = "16";
			this.Label42.Visible = false;
			//
			// TextBox34
			//
			this.TextBox34.Location = new System.Drawing.Point(439, 91);
			this.TextBox34.Name = "TextBox34";
			this.TextBox34.ReadOnly = true;
			this.TextBox34.Size = new System.Drawing.Size(86, 20);
			this.TextBox34.TabIndex = 69;
			this.TextBox34.Visible = false;
			//
			// TextBox45
			//
			this.TextBox45.Location = new System.Drawing.Point(439, 68);
			this.TextBox45.Name = "TextBox45";
			this.TextBox45.Size = new System.Drawing.Size(86, 20);
			this.TextBox45.TabIndex = 68;
			this.TextBox45.Visible = false;
			//
			// Label41
			//
			this.Label41.AutoSize = true;
			this.Label41.Location = new System.Drawing.Point(417, 71);
			this.Label41.Name = "Label41";
			this.Label41.Size = new System.Drawing.Size(19, 13);
			this.Label41.TabIndex = 67;
			this.Label41.Text = "15";
			this.Label41.Visible = false;
			//
			// TextBox32
			//
			this.TextBox32.Location = new System.Drawing.Point(323, 227);
			this.TextBox32.Name = "TextBox32";
			this.TextBox32.ReadOnly = true;
			this.TextBox32.Size = new System.Drawing.Size(86, 20);
			this.TextBox32.TabIndex = 66;
			this.TextBox32.Visible = false;
			//
			// TextBox33
			//
			this.TextBox33.Location = new System.Drawing.Point(226, 227);
			this.TextBox33.Name = "TextBox33";
			this.TextBox33.Size = new System.Drawing.Size(86, 20);
			this.TextBox33.TabIndex = 65;
			this.TextBox33.Visible = false;
			//
			// Label40
			//
			this.Label40.AutoSize = true;
			this.Label40.Location = new System.Drawing.Point(207, 230);
			this.Label40.Name = "Label40";
			this.Label40.Size = new System.Drawing.Size(19, 13);
			this.Label40.TabIndex = 64;
			this.Label40.Text = "14";
			this.Label40.Visible = false;
			//
			// TextBox30
			//
			this.TextBox30.Location = new System.Drawing.Point(323, 201);
			this.TextBox30.Name = "TextBox30";
			this.TextBox30.ReadOnly = true;
			this.TextBox30.Size = new System.Drawing.Size(86, 20);
			this.TextBox30.TabIndex = 63;
			this.TextBox30.Visible = false;
			//
			// TextBox31
			//
			this.TextBox31.Location = new System.Drawing.Point(226, 201);
			this.TextBox31.Name = "TextBox31";
			this.TextBox31.Size = new System.Drawing.Size(86, 20);
			this.TextBox31.TabIndex = 62;
			this.TextBox31.Visible = false;
			//
			// Label37
			//
			this.Label37.AutoSize = true;
			this.Label37.Location = new System.Drawing.Point(207, 204);
			this.Label37.Name = "Label37";
			this.Label37.Size = new System.Drawing.Size(19, 13);
			this.Label37.TabIndex = 61;
			this.Label37.Text = "13";
			this.Label37.Visible = false;
			//
			// TextBox28
			//
			this.TextBox28.Location = new System.Drawing.Point(324, 175);
			this.TextBox28.Name = "TextBox28";
			this.TextBox28.ReadOnly = true;
			this.TextBox28.Size = new System.Drawing.Size(86, 20);
			this.TextBox28.TabIndex = 60;
			this.TextBox28.Visible = false;
			//
			// TextBox29
			//
			this.TextBox29.Location = new System.Drawing.Point(227, 175);
			this.TextBox29.Name = "TextBox29";
			this.TextBox29.Size = new System.Drawing.Size(86, 20);
			this.TextBox29.TabIndex = 59;
			this.TextBox29.Visible = false;
			//
			// Label36
			//
			this.Label36.AutoSize = true;
			this.Label36.Location = new System.Drawing.Point(208, 178);
			this.Label36.Name = "Label36";
			this.Label36.Size = new System.Drawing.Size(19, 13);
			this.Label36.TabIndex = 58;
			this.Label36.Text = "12";
			this.Label36.Visible = false;
			//
			// TextBox25
			//
			this.TextBox25.Location = new System.Drawing.Point(323, 149);
			this.TextBox25.Name = "TextBox25";
			this.TextBox25.ReadOnly = true;
			this.TextBox25.Size = new System.Drawing.Size(86, 20);
			this.TextBox25.TabIndex = 55;
			this.TextBox25.Visible = false;
			//
			// TextBox26
			//
			this.TextBox26.Location = new System.Drawing.Point(226, 149);
			this.TextBox26.Name = "TextBox26";
			this.TextBox26.Size = new System.Drawing.Size(86, 20);
			this.TextBox26.TabIndex = 54;
			this.TextBox26.Visible = false;
			//
			// Label32
			//
			this.Label32.AutoSize = true;
			this.Label32.Location = new System.Drawing.Point(207, 152);
			this.Label32.Name = "Label32";
			this.Label32.Size = new System.Drawing.Size(19, 13);
			this.Label32.TabIndex = 53;
			this.Label32.Text = "11";
			this.Label32.Visible = false;
			//
			// Label21
			//
			this.Label21.AutoSize = true;
			this.Label21.Location = new System.Drawing.Point(325, 49);
			this.Label21.Name = "Label21";
			this.Label21.Size = new System.Drawing.Size(88, 13);
			this.Label21.TabIndex = 52;
			this.Label21.Text = "Value of the cvar";
			this.Label21.Visible = false;
			//
			// Label28
			//
			this.Label28.AutoSize = true;
			this.Label28.Location = new System.Drawing.Point(222, 49);
			this.Label28.Name = "Label28";
			this.Label28.Size = new System.Drawing.Size(96, 13);
			this.Label28.TabIndex = 51;
			this.Label28.Text = "Label of the button";
			this.Label28.Visible = false;
			//
			// Label19
			//
			this.Label19.AutoSize = true;
			this.Label19.Location = new System.Drawing.Point(118, 49);
			this.Label19.Name = "Label19";
			this.Label19.Size = new System.Drawing.Size(88, 13);
			this.Label19.TabIndex = 50;
			this.Label19.Text = "Value of the cvar";
			//
			// Label20
			//
			this.Label20.AutoSize = true;
			this.Label20.Location = new System.Drawing.Point(21, 49);
			this.Label20.Name = "Label20";
			this.Label20.Size = new System.Drawing.Size(96, 13);
			this.Label20.TabIndex = 49;
			this.Label20.Text = "Label of the button";
			//
			// Button5
			//
			this.Button5.Location = new System.Drawing.Point(176, 19);
			this.Button5.Name = "Button5";
			this.Button5.Size = new System.Drawing.Size(75, 20);
			this.Button5.TabIndex = 46;
			this.Button5.Text = "Apply";
			this.Button5.UseVisualStyleBackColor = true;
			this.Button5.Visible = false;
			//
			// TextBox21
			//
			this.TextBox21.Location = new System.Drawing.Point(323, 123);
			this.TextBox21.Name = "TextBox21";
			this.TextBox21.ReadOnly = true;
			this.TextBox21.Size = new System.Drawing.Size(86, 20);
			this.TextBox21.TabIndex = 45;
			this.TextBox21.Visible = false;
			//
			// TextBox22
			//
			this.TextBox22.Location = new System.Drawing.Point(226, 123);
			this.TextBox22.Name = "TextBox22";
			this.TextBox22.Size = new System.Drawing.Size(86, 20);
			this.TextBox22.TabIndex = 44;
			this.TextBox22.Visible = false;
			//
			// Label15
			//
			this.Label15.AutoSize = true;
			this.Label15.Location = new System.Drawing.Point(207, 126);
			this.Label15.Name = "Label15";
			this.Label15.Size = new System.Drawing.Size(19, 13);
			this.Label15.TabIndex = 43;
			this.Label15.Text = "10";
			this.Label15.Visible = false;
			//
			// TextBox23
			//
			this.TextBox23.Location = new System.Drawing.Point(323, 97);
			this.TextBox23.Name = "TextBox23";
			this.TextBox23.ReadOnly = true;
			this.TextBox23.Size = new System.Drawing.Size(86, 20);
			this.TextBox23.TabIndex = 42;
			this.TextBox23.Visible = false;
			//
			// TextBox24
			//
			this.TextBox24.Location = new System.Drawing.Point(226, 97);
			this.TextBox24.Name = "TextBox24";
			this.TextBox24.Size = new System.Drawing.Size(86, 20);
			this.TextBox24.TabIndex = 41;
			this.TextBox24.Visible = false;
			//
			// Label16
			//
			this.Label16.AutoSize = true;
			this.Label16.Location = new System.Drawing.Point(209, 100);
			this.Label16.Name = "Label16";
			this.Label16.Size = new System.Drawing.Size(13, 13);
			this.Label16.TabIndex = 40;
			this.Label16.Text = "9";
			this.Label16.Visible = false;
			//
			// TextBox17
			//
			this.TextBox17.Location = new System.Drawing.Point(323, 68);
			this.TextBox17.Name = "TextBox17";
			this.TextBox17.ReadOnly = true;
			this.TextBox17.Size = new System.Drawing.Size(86, 20);
			this.TextBox17.TabIndex = 39;
			this.TextBox17.Visible = false;
			//
			// TextBox18
			//
			this.TextBox18.Location = new System.Drawing.Point(226, 68);
			this.TextBox18.Name = "TextBox18";
			this.TextBox18.Size = new System.Drawing.Size(86, 20);
			this.TextBox18.TabIndex = 38;
			this.TextBox18.Visible = false;
			//
			// Label13
			//
			this.Label13.AutoSize = true;
			this.Label13.Location = new System.Drawing.Point(209, 71);
			this.Label13.Name = "Label13";
			this.Label13.Size = new System.Drawing.Size(13, 13);
			this.Label13.TabIndex = 37;
			this.Label13.Text = "8";
			this.Label13.Visible = false;
			//
			// TextBox19
			//
			this.TextBox19.Location = new System.Drawing.Point(120, 221);
			this.TextBox19.Name = "TextBox19";
			this.TextBox19.ReadOnly = true;
			this.TextBox19.Size = new System.Drawing.Size(86, 20);
			this.TextBox19.TabIndex = 36;
			this.TextBox19.Visible = false;
			//
			// TextBox20
			//
			this.TextBox20.Location = new System.Drawing.Point(23, 221);
			this.TextBox20.Name = "TextBox20";
			this.TextBox20.Size = new System.Drawing.Size(86, 20);
			this.TextBox20.TabIndex = 35;
			this.TextBox20.Visible = false;
			//
			// Label14
			//
			this.Label14.AutoSize = true;
			this.Label14.Location = new System.Drawing.Point(4, 224);
			this.Label14.Name = "Label14";
			this.Label14.Size = new System.Drawing.Size(13, 13);
			this.Label14.TabIndex = 34;
			this.Label14.Text = "7";
			this.Label14.Visible = false;
			//
			// TextBox13
			//
			this.TextBox13.Location = new System.Drawing.Point(121, 195);
			this.TextBox13.Name = "TextBox13";
			this.TextBox13.ReadOnly = true;
			this.TextBox13.Size = new System.Drawing.Size(86, 20);
			this.TextBox13.TabIndex = 33;
			this.TextBox13.Visible = false;
			//
			// TextBox14
			//
			this.TextBox14.Location = new System.Drawing.Point(25, 194);
			this.TextBox14.Name = "TextBox14";
			this.TextBox14.Size = new System.Drawing.Size(86, 20);
			this.TextBox14.TabIndex = 32;
			this.TextBox14.Visible = false;
			//
			// Label11
			//
			this.Label11.AutoSize = true;
			this.Label11.Location = new System.Drawing.Point(5, 198);
			this.Label11.Name = "Label11";
			this.Label11.Size = new System.Drawing.Size(13, 13);
			this.Label11.TabIndex = 31;
			this.Label11.Text = "6";
			this.Label11.Visible = false;
			//
			// TextBox15
			//
			this.TextBox15.Location = new System.Drawing.Point(121, 169);
			this.TextBox15.Name = "TextBox15";
			this.TextBox15.ReadOnly = true;
			this.TextBox15.Size = new System.Drawing.Size(86, 20);
			this.TextBox15.TabIndex = 30;
			this.TextBox15.Visible = false;
			//
			// TextBox16
			//
			this.TextBox16.Location = new System.Drawing.Point(24, 169);
			this.TextBox16.Name = "TextBox16";
			this.TextBox16.Size = new System.Drawing.Size(86, 20);
			this.TextBox16.TabIndex = 29;
			this.TextBox16.Visible = false;
			//
			// Label12
			//
			this.Label12.AutoSize = true;
			this.Label12.Location = new System.Drawing.Point(5, 172);
			this.Label12.Name = "Label12";
			this.Label12.Size = new System.Drawing.Size(13, 13);
			this.Label12.TabIndex = 28;
			this.Label12.Text = "5";
			this.Label12.Visible = false;
			//
			// TextBox9
			//
			this.TextBox9.Location = new System.Drawing.Point(121, 143);
			this.TextBox9.Name = "TextBox9";
			this.TextBox9.ReadOnly = true;
			this.TextBox9.Size = new System.Drawing.Size(86, 20);
			this.TextBox9.TabIndex = 27;
			this.TextBox9.Visible = false;
			//
			// TextBox10
			//
			this.TextBox10.Location = new System.Drawing.Point(24, 143);
			this.TextBox10.Name = "TextBox10";
			this.TextBox10.Size = new System.Drawing.Size(86, 20);
			this.TextBox10.TabIndex = 26;
			this.TextBox10.Visible = false;
			//
			// Label9
			//
			this.Label9.AutoSize = true;
			this.Label9.Location = new System.Drawing.Point(5, 146);
			this.Label9.Name = "Label9";
			this.Label9.Size = new System.Drawing.Size(13, 13);
			this.Label9.TabIndex = 25;
			this.Label9.Text = "4";
			this.Label9.Visible = false;
			//
			// TextBox11
			//
			this.TextBox11.Location = new System.Drawing.Point(121, 117);
			this.TextBox11.Name = "TextBox11";
			this.TextBox11.ReadOnly = true;
			this.TextBox11.Size = new System.Drawing.Size(86, 20);
			this.TextBox11.TabIndex = 24;
			this.TextBox11.Visible = false;
			//
			// TextBox12
			//
			this.TextBox12.Location = new System.Drawing.Point(24, 117);
			this.TextBox12.Name = "TextBox12";
			this.TextBox12.Size = new System.Drawing.Size(86, 20);
			this.TextBox12.TabIndex = 23;
			this.TextBox12.Visible = false;
			//
			// Label10
			//
			this.Label10.AutoSize = true;
			this.Label10.Location = new System.Drawing.Point(5, 120);
			this.Label10.Name = "Label10";
			this.Label10.Size = new System.Drawing.Size(13, 13);
			this.Label10.TabIndex = 22;
			this.Label10.Text = "3";
			this.Label10.Visible = false;
			//
			// TextBox6
			//
			this.TextBox6.Location = new System.Drawing.Point(121, 91);
			this.TextBox6.Name = "TextBox6";
			this.TextBox6.ReadOnly = true;
			this.TextBox6.Size = new System.Drawing.Size(86, 20);
			this.TextBox6.TabIndex = 21;
			//
			// TextBox7
			//
			this.TextBox7.Location = new System.Drawing.Point(24, 91);
			this.TextBox7.Name = "TextBox7";
			this.TextBox7.Size = new System.Drawing.Size(86, 20);
			this.TextBox7.TabIndex = 20;
			//
			// Label7
			//
			this.Label7.AutoSize = true;
			this.Label7.Location = new System.Drawing.Point(5, 94);
			this.Label7.Name = "Label7";
			this.Label7.Size = new System.Drawing.Size(13, 13);
			this.Label7.TabIndex = 19;
			this.Label7.Text = "2";
			//
			// TextBox5
			//
			this.TextBox5.Location = new System.Drawing.Point(121, 65);
			this.TextBox5.Name = "TextBox5";
			this.TextBox5.ReadOnly = true;
			this.TextBox5.Size = new System.Drawing.Size(86, 20);
			this.TextBox5.TabIndex = 18;
			//
			// TextBox2
			//
			this.TextBox2.Location = new System.Drawing.Point(24, 65);
			this.TextBox2.Name = "TextBox2";
			this.TextBox2.Size = new System.Drawing.Size(86, 20);
			this.TextBox2.TabIndex = 17;
			//
			// Label6
			//
			this.Label6.AutoSize = true;
			this.Label6.Location = new System.Drawing.Point(5, 68);
			this.Label6.Name = "Label6";
			this.Label6.Size = new System.Drawing.Size(13, 13);
			this.Label6.TabIndex = 16;
			this.Label6.Text = "1";
			//
			// Label5
			//
			this.Label5.AutoSize = true;
			this.Label5.Location = new System.Drawing.Point(8, 21);
			this.Label5.Name = "Label5";
			this.Label5.Size = new System.Drawing.Size(98, 13);
			this.Label5.TabIndex = 15;
			this.Label5.Text = "Number of list items";
			this.Label5.Visible = false;
			//
			// NumericUpDown2
			//
			this.NumericUpDown2.Location = new System.Drawing.Point(112, 19);
			this.NumericUpDown2.Maximum = new decimal(new int[] { 16, 0, 0, 0 });
			this.NumericUpDown2.Minimum = new decimal(new int[] { 1, 0, 0, 0 });
			this.NumericUpDown2.Name = "NumericUpDown2";
			this.NumericUpDown2.Size = new System.Drawing.Size(57, 20);
			this.NumericUpDown2.TabIndex = 3;
			this.NumericUpDown2.Value = new decimal(new int[] { 2, 0, 0, 0 });
			this.NumericUpDown2.Visible = false;
			//
			// GroupBox3
			//
			this.GroupBox3.Controls.Add(this.Label18);
			this.GroupBox3.Controls.Add(this.Label17);
			this.GroupBox3.Controls.Add(this.Button6);
			this.GroupBox3.Controls.Add(this.TextBox35);
			this.GroupBox3.Controls.Add(this.TextBox36);
			this.GroupBox3.Controls.Add(this.Label22);
			this.GroupBox3.Controls.Add(this.TextBox37);
			this.GroupBox3.Controls.Add(this.TextBox38);
			this.GroupBox3.Controls.Add(this.Label23);
			this.GroupBox3.Controls.Add(this.TextBox39);
			this.GroupBox3.Controls.Add(this.TextBox40);
			this.GroupBox3.Controls.Add(this.Label24);
			this.GroupBox3.Controls.Add(this.TextBox41);
			this.GroupBox3.Controls.Add(this.TextBox42);
			this.GroupBox3.Controls.Add(this.Label25);
			this.GroupBox3.Controls.Add(this.TextBox43);
			this.GroupBox3.Controls.Add(this.TextBox44);
			this.GroupBox3.Controls.Add(this.Label26);
			this.GroupBox3.Controls.Add(this.Label27);
			this.GroupBox3.Controls.Add(this.NumericUpDown3);
			this.GroupBox3.Location = new System.Drawing.Point(228, 278);
			this.GroupBox3.Name = "GroupBox3";
			this.GroupBox3.Size = new System.Drawing.Size(568, 258);
			this.GroupBox3.TabIndex = 7;
			this.GroupBox3.TabStop = false;
			this.GroupBox3.Text = "Radiobutton settings";
			this.GroupBox3.Visible = false;
			//
			// Label18
			//
			this.Label18.AutoSize = true;
			this.Label18.Location = new System.Drawing.Point(118, 49);
			this.Label18.Name = "Label18";
			this.Label18.Size = new System.Drawing.Size(88, 13);
			this.Label18.TabIndex = 48;
			this.Label18.Text = "Value of the cvar";
			//
			// Label17
			//
			this.Label17.AutoSize = true;
			this.Label17.Location = new System.Drawing.Point(21, 49);
			this.Label17.Name = "Label17";
			this.Label17.Size = new System.Drawing.Size(96, 13);
			this.Label17.TabIndex = 47;
			this.Label17.Text = "Label of the button";
			//
			// Button6
			//
			this.Button6.Location = new System.Drawing.Point(176, 19);
			this.Button6.Name = "Button6";
			this.Button6.Size = new System.Drawing.Size(75, 20);
			this.Button6.TabIndex = 46;
			this.Button6.Text = "Apply";
			this.Button6.UseVisualStyleBackColor = true;
			this.Button6.Visible = false;
			//
			// TextBox35
			//
			this.TextBox35.Location = new System.Drawing.Point(121, 169);
			this.TextBox35.Name = "TextBox35";
			this.TextBox35.ReadOnly = true;
			this.TextBox35.Size = new System.Drawing.Size(86, 20);
			this.TextBox35.TabIndex = 30;
			this.TextBox35.Visible = false;
			//
			// TextBox36
			//
			this.TextBox36.Location = new System.Drawing.Point(24, 169);
			this.TextBox36.Name = "TextBox36";
			this.TextBox36.Size = new System.Drawing.Size(86, 20);
			this.TextBox36.TabIndex = 29;
			this.TextBox36.Visible = false;
			//
			// Label22
			//
			this.Label22.AutoSize = true;
			this.Label22.Location = new System.Drawing.Point(5, 172);
			this.Label22.Name = "Label22";
			this.Label22.Size = new System.Drawing.Size(13, 13);
			this.Label22.TabIndex = 28;
			this.Label22.Text = "5";
			this.Label22.Visible = false;
			//
			// TextBox37
			//
			this.TextBox37.Location = new System.Drawing.Point(121, 143);
			this.TextBox37.Name = "TextBox37";
			this.TextBox37.ReadOnly = true;
			this.TextBox37.Size = new System.Drawing.Size(86, 20);
			this.TextBox37.TabIndex = 27;
			this.TextBox37.Visible = false;
			//
			// TextBox38
			//
			this.TextBox38.Location = new System.Drawing.Point(24, 143);
			this.TextBox38.Name = "TextBox38";
			this.TextBox38.Size = new System.Drawing.Size(86, 20);
			this.TextBox38.TabIndex = 26;
			this.TextBox38.Visible = false;
			//
			// Label23
			//
			this.Label23.AutoSize = true;
			this.Label23.Location = new System.Drawing.Point(5, 146);
			this.Label23.Name = "Label23";
			this.Label23.Size = new System.Drawing.Size(13, 13);
			this.Label23.TabIndex = 25;
			this.Label23.Text = "4";
			this.Label23.Visible = false;
			//
			// TextBox39
			//
			this.TextBox39.Location = new System.Drawing.Point(121, 117);
			this.TextBox39.Name = "TextBox39";
			this.TextBox39.ReadOnly = true;
			this.TextBox39.Size = new System.Drawing.Size(86, 20);
			this.TextBox39.TabIndex = 24;
			this.TextBox39.Visible = false;
			//
			// TextBox40
			//
			this.TextBox40.Location = new System.Drawing.Point(24, 117);
			this.TextBox40.Name = "TextBox40";
			this.TextBox40.Size = new System.Drawing.Size(86, 20);
			this.TextBox40.TabIndex = 23;
			this.TextBox40.Visible = false;
			//
			// Label24
			//
			this.Label24.AutoSize = true;
			this.Label24.Location = new System.Drawing.Point(5, 120);
			this.Label24.Name = "Label24";
			this.Label24.Size = new System.Drawing.Size(13, 13);
			this.Label24.TabIndex = 22;
			this.Label24.Text = "3";
			this.Label24.Visible = false;
			//
			// TextBox41
			//
			this.TextBox41.Location = new System.Drawing.Point(121, 91);
			this.TextBox41.Name = "TextBox41";
			this.TextBox41.ReadOnly = true;
			this.TextBox41.Size = new System.Drawing.Size(86, 20);
			this.TextBox41.TabIndex = 21;
			//
			// TextBox42
			//
			this.TextBox42.Location = new System.Drawing.Point(24, 91);
			this.TextBox42.Name = "TextBox42";
			this.TextBox42.Size = new System.Drawing.Size(86, 20);
			this.TextBox42.TabIndex = 20;
			//
			// Label25
			//
			this.Label25.AutoSize = true;
			this.Label25.Location = new System.Drawing.Point(5, 94);
			this.Label25.Name = "Label25";
			this.Label25.Size = new System.Drawing.Size(13, 13);
			this.Label25.TabIndex = 19;
			this.Label25.Text = "2";
			//
			// TextBox43
			//
			this.TextBox43.Location = new System.Drawing.Point(121, 65);
			this.TextBox43.Name = "TextBox43";
			this.TextBox43.ReadOnly = true;
			this.TextBox43.Size = new System.Drawing.Size(86, 20);
			this.TextBox43.TabIndex = 18;
			//
			// TextBox44
			//
			this.TextBox44.Location = new System.Drawing.Point(24, 65);
			this.TextBox44.Name = "TextBox44";
			this.TextBox44.Size = new System.Drawing.Size(86, 20);
			this.TextBox44.TabIndex = 17;
			//
			// Label26
			//
			this.Label26.AutoSize = true;
			this.Label26.Location = new System.Drawing.Point(5, 68);
			this.Label26.Name = "Label26";
			this.Label26.Size = new System.Drawing.Size(13, 13);
			this.Label26.TabIndex = 16;
			this.Label26.Text = "1";
			//
			// Label27
			//
			this.Label27.AutoSize = true;
			this.Label27.Location = new System.Drawing.Point(8, 21);
			this.Label27.Name = "Label27";
			this.Label27.Size = new System.Drawing.Size(103, 13);
			this.Label27.TabIndex = 15;
			this.Label27.Text = "Number of r. buttons";
			this.Label27.Visible = false;
			//
			// NumericUpDown3
			//
			this.NumericUpDown3.Location = new System.Drawing.Point(112, 19);
			this.NumericUpDown3.Maximum = new decimal(new int[] { 5, 0, 0, 0 });
			this.NumericUpDown3.Minimum = new decimal(new int[] { 2, 0, 0, 0 });
			this.NumericUpDown3.Name = "NumericUpDown3";
			this.NumericUpDown3.Size = new System.Drawing.Size(57, 20);
			this.NumericUpDown3.TabIndex = 3;
			this.NumericUpDown3.Value = new decimal(new int[] { 2, 0, 0, 0 });
			this.NumericUpDown3.Visible = false;
			//
			// ListBox1
			//
			this.ListBox1.FormattingEnabled = true;
			this.ListBox1.Items.AddRange(new object[] { "Cvar1 <>" });
			this.ListBox1.Location = new System.Drawing.Point(586, 16);
			this.ListBox1.Name = "ListBox1";
			this.ListBox1.Size = new System.Drawing.Size(411, 498);
			this.ListBox1.TabIndex = 10;
			//
			// OpenFileDialog1
			//
			this.OpenFileDialog1.FileName = "OpenFileDialog1";
			//
			// GroupBox7
			//
			this.GroupBox7.Controls.Add(this.Label38);
			this.GroupBox7.Controls.Add(this.Label39);
			this.GroupBox7.Controls.Add(this.NumericUpDown7);
			this.GroupBox7.Controls.Add(this.NumericUpDown8);
			this.GroupBox7.Location = new System.Drawing.Point(297, 533);
			this.GroupBox7.Name = "GroupBox7";
			this.GroupBox7.Size = new System.Drawing.Size(568, 254);
			this.GroupBox7.TabIndex = 14;
			this.GroupBox7.TabStop = false;
			this.GroupBox7.Text = "NumericUpDown settings";
			this.GroupBox7.Visible = false;
			//
			// Label38
			//
			this.Label38.AutoSize = true;
			this.Label38.Location = new System.Drawing.Point(8, 49);
			this.Label38.Name = "Label38";
			this.Label38.Size = new System.Drawing.Size(80, 13);
			this.Label38.TabIndex = 4;
			this.Label38.Text = "Maximum value";
			//
			// Label39
			//
			this.Label39.AutoSize = true;
			this.Label39.Location = new System.Drawing.Point(8, 26);
			this.Label39.Name = "Label39";
			this.Label39.Size = new System.Drawing.Size(77, 13);
			this.Label39.TabIndex = 2;
			this.Label39.Text = "Minimum value";
			//
			// NumericUpDown7
			//
			this.NumericUpDown7.Enabled = false;
			this.NumericUpDown7.Location = new System.Drawing.Point(91, 47);
			this.NumericUpDown7.Maximum = new decimal(new int[] { 9999999, 0, 0, 0 });
			this.NumericUpDown7.Minimum = new decimal(new int[] { 99999999, 0, 0, int.MinValue });
			this.NumericUpDown7.Name = "NumericUpDown7";
			this.NumericUpDown7.ReadOnly = true;
			this.NumericUpDown7.Size = new System.Drawing.Size(80, 20);
			this.NumericUpDown7.TabIndex = 1;
			this.NumericUpDown7.Value = new decimal(new int[] { 10, 0, 0, 0 });
			//
			// NumericUpDown8
			//
			this.NumericUpDown8.Enabled = false;
			this.NumericUpDown8.Location = new System.Drawing.Point(91, 24);
			this.NumericUpDown8.Maximum = new decimal(new int[] { 9999999, 0, 0, 0 });
			this.NumericUpDown8.Minimum = new decimal(new int[] { 99999999, 0, 0, int.MinValue });
			this.NumericUpDown8.Name = "NumericUpDown8";
			this.NumericUpDown8.ReadOnly = true;
			this.NumericUpDown8.Size = new System.Drawing.Size(80, 20);
			this.NumericUpDown8.TabIndex = 0;
			this.NumericUpDown8.Value = new decimal(new int[] { 1, 0, 0, 0 });
			//
			// GroupBox9
			//
			this.GroupBox9.Controls.Add(this.Button17);
			this.GroupBox9.Controls.Add(this.Button18);
			this.GroupBox9.Controls.Add(this.NumericUpDown6);
			this.GroupBox9.Location = new System.Drawing.Point(904, 542);
			this.GroupBox9.Name = "GroupBox9";
			this.GroupBox9.Size = new System.Drawing.Size(285, 77);
			this.GroupBox9.TabIndex = 13;
			this.GroupBox9.TabStop = false;
			this.GroupBox9.Text = "(select cvar by number)";
			this.GroupBox9.Visible = false;
			//
			// Button17
			//
			this.Button17.Location = new System.Drawing.Point(6, 46);
			this.Button17.Name = "Button17";
			this.Button17.Size = new System.Drawing.Size(86, 21);
			this.Button17.TabIndex = 6;
			this.Button17.Text = "Apply selected";
			this.Button17.UseVisualStyleBackColor = true;
			//
			// Button18
			//
			this.Button18.Location = new System.Drawing.Point(98, 46);
			this.Button18.Name = "Button18";
			this.Button18.Size = new System.Drawing.Size(81, 21);
			this.Button18.TabIndex = 12;
			this.Button18.Text = "Delete";
			this.Button18.UseVisualStyleBackColor = true;
			//
			// NumericUpDown6
			//
			this.NumericUpDown6.Location = new System.Drawing.Point(10, 19);
			this.NumericUpDown6.Name = "NumericUpDown6";
			this.NumericUpDown6.Size = new System.Drawing.Size(169, 20);
			this.NumericUpDown6.TabIndex = 2;
			this.NumericUpDown6.Value = new decimal(new int[] { 1, 0, 0, 0 });
			//
			// Button16
			//
			this.Button16.Image = langedit.My.Resources.Resources.apply;
			this.Button16.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
			this.Button16.Location = new System.Drawing.Point(449, 461);
			this.Button16.Name = "Button16";
			this.Button16.Size = new System.Drawing.Size(102, 49);
			this.Button16.TabIndex = 18;
			this.Button16.Text = "Edit UI language";
			this.Button16.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.Button16.UseVisualStyleBackColor = true;
			//
			// Button14
			//
			this.Button14.Image = langedit.My.Resources.Resources.save;
			this.Button14.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
			this.Button14.Location = new System.Drawing.Point(254, 461);
			this.Button14.Name = "Button14";
			this.Button14.Size = new System.Drawing.Size(81, 49);
			this.Button14.TabIndex = 17;
			this.Button14.Text = "Save";
			this.Button14.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.Button14.UseVisualStyleBackColor = true;
			//
			// Button8
			//
			this.Button8.Image = langedit.My.Resources.Resources.apply;
			this.Button8.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
			this.Button8.Location = new System.Drawing.Point(341, 461);
			this.Button8.Name = "Button8";
			this.Button8.Size = new System.Drawing.Size(102, 49);
			this.Button8.TabIndex = 11;
			this.Button8.Text = "Load tgf file";
			this.Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.Button8.UseVisualStyleBackColor = true;
			//
			// Button3
			//
			this.Button3.Image = langedit.My.Resources.Resources.save;
			this.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
			this.Button3.Location = new System.Drawing.Point(154, 461);
			this.Button3.Name = "Button3";
			this.Button3.Size = new System.Drawing.Size(94, 49);
			this.Button3.TabIndex = 9;
			this.Button3.Text = "Save tgf file as";
			this.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.Button3.UseVisualStyleBackColor = true;
			//
			// Button1
			//
			this.Button1.Image = langedit.My.Resources.Resources.exit1;
			this.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
			this.Button1.Location = new System.Drawing.Point(19, 461);
			this.Button1.Name = "Button1";
			this.Button1.Size = new System.Drawing.Size(129, 49);
			this.Button1.TabIndex = 0;
			this.Button1.Text = "Quit";
			this.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.Button1.UseVisualStyleBackColor = true;
			//
			// Button10
			//
			this.Button10.Image = langedit.My.Resources.Resources.del;
			this.Button10.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
			this.Button10.Location = new System.Drawing.Point(586, 456);
			this.Button10.Name = "Button10";
			this.Button10.Size = new System.Drawing.Size(198, 47);
			this.Button10.TabIndex = 14;
			this.Button10.Text = "Delete selected";
			this.Button10.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.Button10.UseVisualStyleBackColor = true;
			this.Button10.Visible = false;
			//
			// Button2
			//
			this.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter;
			this.Button2.Location = new System.Drawing.Point(790, 456);
			this.Button2.Name = "Button2";
			this.Button2.Size = new System.Drawing.Size(215, 47);
			this.Button2.TabIndex = 1;
			this.Button2.Text = "Add new empty item";
			this.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
			this.Button2.UseVisualStyleBackColor = true;
			this.Button2.Visible = false;
			//
			// Button19
			//
			this.Button19.Location = new System.Drawing.Point(996, 107);
			this.Button19.Name = "Button19";
			this.Button19.Size = new System.Drawing.Size(70, 39);
			this.Button19.TabIndex = 19;
			this.Button19.Text = "Duplicate";
			this.Button19.UseVisualStyleBackColor = true;
			this.Button19.Visible = false;
			//
			// Button12
			//
			this.Button12.Location = new System.Drawing.Point(996, 53);
			this.Button12.Name = "Button12";
			this.Button12.Size = new System.Drawing.Size(70, 35);
			this.Button12.TabIndex = 16;
			this.Button12.Text = "Down";
			this.Button12.UseVisualStyleBackColor = true;
			this.Button12.Visible = false;
			//
			// Button11
			//
			this.Button11.Location = new System.Drawing.Point(996, 12);
			this.Button11.Name = "Button11";
			this.Button11.Size = new System.Drawing.Size(70, 35);
			this.Button11.TabIndex = 15;
			this.Button11.Text = "Up";
			this.Button11.UseVisualStyleBackColor = true;
			this.Button11.Visible = false;
			//
			// Form1
			//
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(1009, 522);
			this.Controls.Add(this.GroupBox9);
			this.Controls.Add(this.Button19);
			this.Controls.Add(this.Button16);
			this.Controls.Add(this.GroupBox7);
			this.Controls.Add(this.Button14);
			this.Controls.Add(this.Button12);
			this.Controls.Add(this.Button11);
			this.Controls.Add(this.GroupBox4);
			this.Controls.Add(this.Button10);
			this.Controls.Add(this.Button8);
			this.Controls.Add(this.ListBox1);
			this.Controls.Add(this.Button3);
			this.Controls.Add(this.GroupBox3);
			this.Controls.Add(this.GroupBox2);
			this.Controls.Add(this.GroupBox1);
			this.Controls.Add(this.Button2);
			this.Controls.Add(this.Button1);
			this.MaximizeBox = false;
			this.Name = "Form1";
			this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Editor";
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown1)).EndInit();
			this.GroupBox1.ResumeLayout(false);
			this.GroupBox1.PerformLayout();
			this.GroupBox4.ResumeLayout(false);
			this.GroupBox4.PerformLayout();
			this.GroupBox6.ResumeLayout(false);
			this.GroupBox6.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.TrackBar1)).EndInit();
			this.GroupBox5.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown5)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown4)).EndInit();
			this.GroupBox2.ResumeLayout(false);
			this.GroupBox2.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown2)).EndInit();
			this.GroupBox3.ResumeLayout(false);
			this.GroupBox3.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown3)).EndInit();
			this.GroupBox7.ResumeLayout(false);
			this.GroupBox7.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown7)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown8)).EndInit();
			this.GroupBox9.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.NumericUpDown6)).EndInit();
			this.ResumeLayout(false);
		}
	}
}
