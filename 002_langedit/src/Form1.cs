/*
 * Edits a game file held as a list of lines. LoadTgf reads the file and remembers its byte order
 * mark, line ending and final newline. It then lists each complete 44-line setting block after the
 * 62 header lines. Selecting an entry first writes the shown setting's edited texts back into
 * Lines through StoreCvar, then ShowCvar fills the controls from the chosen block. SaveTgf does
 * the same write-back and joins Lines in the file's own format, so an unedited file is written
 * back byte for byte.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;
using System.Windows.Forms;
namespace langedit
{
	public partial class Form1
	{
		private System.ComponentModel.IContainer components = null;
		internal System.Windows.Forms.Button Button1, Button2, Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11, Button12, Button13, Button14, Button16, Button17, Button18, Button19;
		internal System.Windows.Forms.TextBox TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17, TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox23, TextBox24,
			TextBox25, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32, TextBox33, TextBox34, TextBox35, TextBox36, TextBox37, TextBox38, TextBox39, TextBox40, TextBox41, TextBox42, TextBox43, TextBox44, TextBox45, TextBox46, TextBox47, TextBox48;
		internal System.Windows.Forms.Label Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9, Label10, Label11, Label12, Label13, Label14, Label15, Label16, Label17, Label18, Label19, Label20, Label21, Label22, Label23, Label24,
			Label25, Label26, Label27, Label28, Label29, Label30, Label31, Label32, Label33, Label34, Label36, Label37, Label38, Label39, Label40, Label41, Label42, Label43, Label44, Label45, Label46, Label47;
		internal System.Windows.Forms.GroupBox GroupBox1, GroupBox2, GroupBox3, GroupBox4, GroupBox5, GroupBox6, GroupBox7, GroupBox9;
		internal System.Windows.Forms.NumericUpDown NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4, NumericUpDown5, NumericUpDown6, NumericUpDown7, NumericUpDown8;
		internal System.Windows.Forms.RadioButton RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6, RadioButton7, RadioButton8, RadioButton9;
		internal System.Windows.Forms.TrackBar TrackBar1;
		internal System.Windows.Forms.ListBox ListBox1;
		internal System.Windows.Forms.Timer Timer1;
		internal System.Windows.Forms.SaveFileDialog SaveFileDialog1;
		internal System.Windows.Forms.OpenFileDialog OpenFileDialog1;

		// The game file as read: header lines 1-62, then 44-line setting blocks (../shared/tgf-format.md).
		internal List<string> Lines = new List<string>();
		/// <summary>
		/// Path that Save writes to. It is null until a load succeeds or Save As picks a path.
		/// </summary>
		internal string FilePath;
		/// <summary>
		/// Format of the loaded file, kept so SaveTgf can reproduce it: the line ending, whether
		/// the last line ended with one, and whether a UTF-8 byte order mark led the file.
		/// </summary>
		string newLine = "\r\n";
		bool endNewLine = true, bom;
		/// <summary>
		/// Index of the setting whose texts are in the controls, or -1 when there is none; at -1,
		/// StoreCvar writes nothing.
		/// </summary>
		int current = -1;
		// Rows of the list (GroupBox2, entries 1-16) and of the radio buttons (GroupBox3, 1-5): number label, label box, value box.
		Control[][] comboRows, radioRows;

		public Form1()
		{
			InitializeComponent();
			// Row k-1 belongs to entry k, since the control names do not follow entry order. Rows
			// 8, 15 and 16 carry two extra labels that show and hide with the row.
			comboRows = new Control[][] {
				new Control[] { this.Label6, this.TextBox2, this.TextBox5 }, new Control[] { this.Label7, this.TextBox7, this.TextBox6 },
				new Control[] { this.Label10, this.TextBox12, this.TextBox11 }, new Control[] { this.Label9, this.TextBox10, this.TextBox9 },
				new Control[] { this.Label12, this.TextBox16, this.TextBox15 }, new Control[] { this.Label11, this.TextBox14, this.TextBox13 },
				new Control[] { this.Label14, this.TextBox20, this.TextBox19 }, new Control[] { this.Label13, this.TextBox18, this.TextBox17, this.Label28, this.Label21 },
				new Control[] { this.Label16, this.TextBox24, this.TextBox23 }, new Control[] { this.Label15, this.TextBox22, this.TextBox21 },
				new Control[] { this.Label32, this.TextBox26, this.TextBox25 }, new Control[] { this.Label36, this.TextBox29, this.TextBox28 },
				new Control[] { this.Label37, this.TextBox31, this.TextBox30 }, new Control[] { this.Label40, this.TextBox33, this.TextBox32 },
				new Control[] { this.Label41, this.TextBox45, this.TextBox34, this.Label44, this.Label46 }, new Control[] { this.Label42, this.TextBox47, this.TextBox46, this.Label43, this.Label45 } };
			radioRows = new Control[][] {
				new Control[] { this.Label26, this.TextBox44, this.TextBox43 }, new Control[] { this.Label25, this.TextBox42, this.TextBox41 },
				new Control[] { this.Label24, this.TextBox40, this.TextBox39 }, new Control[] { this.Label23, this.TextBox38, this.TextBox37 },
				new Control[] { this.Label22, this.TextBox36, this.TextBox35 } };
			this.Button8.Click += Button8_Click;
			this.Button14.Click += Button14_Click;
			this.Button3.Click += Button3_Click;
			this.Button16.Click += Button16_Click;
			this.Button13.Click += Button13_Click;
			this.Button1.Click += Button1_Click;
			this.ListBox1.SelectedIndexChanged += ListBox1_SelectedIndexChanged;
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
				components.Dispose();
			base.Dispose(disposing);
		}

		// Line n (1-44) of setting block i (0-based), as an index into Lines.
		static int At(int i, int n) { return 62 + 44 * i + n - 1; }

		// Block line of the label of list entry k (1-16); its value is 11 lines (entries 1-11) or 5 lines (12-16) further.
		static int EntryLine(int k) { return k <= 11 ? 7 + k : 18 + k; }

		/// <summary>
		/// Accepts a comma or a point as the decimal sign and parses with the invariant culture, so
		/// "0,5" gives 0.5. Text that does not parse gives 0.
		/// </summary>
		static decimal Num(string s)
		{
			decimal d;
			return decimal.TryParse(s.Replace(',', '.'), NumberStyles.Float, CultureInfo.InvariantCulture, out d) ? d : 0;
		}

		internal bool LoadTgf(string path)
		{
			byte[] b = File.ReadAllBytes(path);
			// A UTF-8 byte order mark is skipped before decoding and kept in bom, so the save
			// writes one only when the file had it.
			bool hasBom = b.Length >= 3 && b[0] == 0xEF && b[1] == 0xBB && b[2] == 0xBF;
			string text = new UTF8Encoding(false).GetString(b, hasBom ? 3 : 0, b.Length - (hasBom ? 3 : 0));
			// "\r\n" is listed first so that a Windows line ending splits once and leaves no extra
			// empty line. Split always yields at least one element, so read[0] exists even for an
			// empty file.
			List<string> read = new List<string>(text.Split(new string[] { "\r\n", "\n", "\r" }, StringSplitOptions.None));
			// A refused file is turned away before any state changes: Lines, FilePath and the list
			// keep what they had.
			if (read[0] != "ellenorzes")
				return false;
			// A trailing line ending leaves a final empty element. It is dropped here and added
			// back on save.
			endNewLine = read.Count > 1 && read[read.Count - 1] == "";
			if (endNewLine)
				read.RemoveAt(read.Count - 1);
			// Any CRLF, or no LF at all, picks CRLF. Only a file with bare LF endings is saved
			// with LF, and mixed endings are saved as one kind.
			newLine = text.Contains("\r\n") || !text.Contains("\n") ? "\r\n" : "\n";
			bom = hasBom;
			// Reset before Lines is replaced and the list is cleared, so the selection events
			// those steps raise do not write old texts into the new lines.
			current = -1;
			Lines = read;
			FilePath = path;
			this.ListBox1.Items.Clear();
			for (int i = 0; At(i, 44) < Lines.Count; i++)
				this.ListBox1.Items.Add("Cvar" + (i + 1) + " <" + Lines[At(i, 1)] + ">");
			if (this.ListBox1.Items.Count > 0)
				this.ListBox1.SelectedIndex = 0;
			return true;
		}

		internal void SaveTgf(string path)
		{
			// Stores the shown setting's edits first, so text typed without a later selection
			// change is still saved.
			StoreCvar();
			File.WriteAllText(path, string.Join(newLine, Lines) + (endNewLine ? newLine : ""), new UTF8Encoding(bom));
		}

		// Shows setting i: label, description and the settings box of its type under GroupBox1.
		void ShowCvar(int i)
		{
			this.GroupBox1.Text = "Cvar: " + (i + 1);
			this.TextBox3.Text = Lines[At(i, 2)];
			this.TextBox4.Text = Lines[At(i, 3)];
			string type = Lines[At(i, 4)];
			int count;
			int.TryParse(Lines[At(i, 7)], out count);
			GroupBox box = null;
			if (type == "combo" || type == "combo2")
			{
				box = this.GroupBox2;
				for (int k = 1; k <= 16; k++)
					ShowRow(comboRows[k - 1], k <= count, Lines[At(i, EntryLine(k))], Lines[At(i, EntryLine(k) + (k <= 11 ? 11 : 5))]);
			}
			else if (type == "radio")
			{
				box = this.GroupBox3;
				for (int k = 1; k <= 5; k++)
					ShowRow(radioRows[k - 1], k <= count, Lines[At(i, 29 + k)], Lines[At(i, 34 + k)]);
			}
			else if (type == "slider")
			{
				box = this.GroupBox4;
				this.NumericUpDown4.Value = Num(Lines[At(i, 40)]);
				this.NumericUpDown5.Value = Num(Lines[At(i, 41)]);
				this.TextBox27.Text = Lines[At(i, 42)] == "" ? "1" : Lines[At(i, 42)];
			}
			else if (type == "numericupdown")
			{
				box = this.GroupBox7;
				this.NumericUpDown8.Value = Num(Lines[At(i, 43)]);
				this.NumericUpDown7.Value = Num(Lines[At(i, 44)]);
			}
			// Only the box of the setting's type shows. Any other type, such as text, leaves box
			// null and hides all four. Each box is placed 3 pixels below GroupBox1, so they share
			// one spot.
			foreach (GroupBox g in new GroupBox[] { this.GroupBox2, this.GroupBox3, this.GroupBox4, this.GroupBox7 })
			{
				g.Visible = g == box;
				g.Location = new System.Drawing.Point(this.GroupBox1.Left, this.GroupBox1.Bottom + 3);
			}
		}

		/// <summary>
		/// Shows or hides every control of the row, and sets row[1] to the label and row[2] to the
		/// value even when the row is hidden.
		/// </summary>
		static void ShowRow(Control[] row, bool visible, string label, string value)
		{
			foreach (Control c in row)
				c.Visible = visible;
			row[1].Text = label;
			row[2].Text = value;
		}

		// Keeps the edited texts of the shown setting in Lines.
		void StoreCvar()
		{
			// Only texts go back: the label, the description, and the label boxes of rows up to
			// the count, capped at the number of rows. Values and slider or number settings stay
			// as read.
			if (current < 0)
				return;
			int i = current, count;
			Lines[At(i, 2)] = this.TextBox3.Text;
			Lines[At(i, 3)] = this.TextBox4.Text;
			int.TryParse(Lines[At(i, 7)], out count);
			string type = Lines[At(i, 4)];
			if (type == "combo" || type == "combo2")
				for (int k = 1; k <= Math.Min(count, 16); k++)
					Lines[At(i, EntryLine(k))] = comboRows[k - 1][1].Text;
			else if (type == "radio")
				for (int k = 1; k <= Math.Min(count, 5); k++)
					Lines[At(i, 29 + k)] = radioRows[k - 1][1].Text;
		}

		void ListBox1_SelectedIndexChanged(object sender, EventArgs e)
		{
			// The previous setting is stored before current moves, so its edits land in its own
			// block.
			StoreCvar();
			current = this.ListBox1.SelectedIndex;
			// An index without a complete block, or -1 after the list is cleared, leaves current
			// at -1, so no later store writes anywhere.
			if (current >= 0 && At(current, 44) < Lines.Count)
				ShowCvar(current);
			else
				current = -1;
		}

		void Button8_Click(object sender, EventArgs e)
		{
			this.OpenFileDialog1.FileName = "";
			this.OpenFileDialog1.Filter = "Game file (*.tgf)|*.tgf|All files (*.*)|*.*";
			// A refused file leaves the editor as it was and tells why.
			if (this.OpenFileDialog1.ShowDialog(this) == DialogResult.OK && !LoadTgf(this.OpenFileDialog1.FileName))
				MessageBox.Show(this, this.OpenFileDialog1.FileName + "\nis not a game file: its first line is not \"ellenorzes\".", "Load tgf file", MessageBoxButtons.OK, MessageBoxIcon.Error);
		}

		void Button14_Click(object sender, EventArgs e)
		{
			if (FilePath != null)
				SaveTgf(FilePath);
		}

		void Button3_Click(object sender, EventArgs e)
		{
			this.SaveFileDialog1.Filter = "Game file (*.tgf)|*.tgf|All files (*.*)|*.*";
			this.SaveFileDialog1.FileName = Path.GetFileName(FilePath ?? "game.tgf");
			// No dialog opens while nothing is loaded. The chosen path becomes FilePath, so a
			// later Save writes to the new file.
			if (Lines.Count > 0 && this.SaveFileDialog1.ShowDialog(this) == DialogResult.OK)
				SaveTgf(FilePath = this.SaveFileDialog1.FileName);
		}

		// Edit UI language: the interface texts are header lines 2-62; OK keeps the edits.
		void Button16_Click(object sender, EventArgs e)
		{
			if (Lines.Count < 62)
				return;
			using (Form2 f = new Form2(Lines.GetRange(1, 61).ToArray()))
			{
				if (f.ShowDialog(this) != DialogResult.OK)
					return;
				string[] t = f.TextBox1.Lines;
				// Exactly 61 lines are written back, whatever the window held: missing lines
				// become empty and extra ones are dropped. This keeps the header at 62 lines, so
				// At still points at the right block lines.
				for (int n = 0; n < 61; n++)
					Lines[1 + n] = n < t.Length ? t[n] : "";
			}
		}

		// Slider test control: the range of the shown slider, and the value the position stands for.
		void Button13_Click(object sender, EventArgs e)
		{
			this.TrackBar1.Minimum = (int)this.NumericUpDown4.Value;
			this.TrackBar1.Maximum = (int)this.NumericUpDown5.Value;
			// Keeps the position inside the new range: at position 7, a maximum of 5 moves it to
			// 5.
			this.TrackBar1.Value = Math.Min(Math.Max(this.TrackBar1.Value, this.TrackBar1.Minimum), this.TrackBar1.Maximum);
			// Shows position times multiplier: position 7 with "0,5" shows 3.5, formatted in the
			// current culture.
			this.Label30.Text = (this.TrackBar1.Value * Num(this.TextBox27.Text)).ToString();
		}

		void Button1_Click(object sender, EventArgs e)
		{
			this.Close();
		}
	}
}
