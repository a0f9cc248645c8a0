/*
 * Shows the given texts one per line in a scrolling box that fills the window. Its OK button
 * closes the dialog with DialogResult.OK, and Form1 then reads TextBox1.Lines back.
 */
using System.Windows.Forms;
namespace langedit
{
	// The UI language window: the interface texts (header lines 2-62), one per line.
	public class Form2 : System.Windows.Forms.Form
	{
		internal System.Windows.Forms.TextBox TextBox1;
		internal System.Windows.Forms.Button Button1;

		public Form2(string[] texts)
		{
			this.TextBox1 = new System.Windows.Forms.TextBox();
			this.Button1 = new System.Windows.Forms.Button();
			this.TextBox1.Multiline = true;
			this.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both;
			// Without word wrap, each line of the box stays one interface text.
			this.TextBox1.WordWrap = false;
			this.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.TextBox1.Text = string.Join("\r\n", texts);
			this.Button1.Text = "OK";
			this.Button1.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.Button1.DialogResult = System.Windows.Forms.DialogResult.OK;
			this.ClientSize = new System.Drawing.Size(600, 500);
			this.Controls.Add(this.TextBox1);
			this.Controls.Add(this.Button1);
			this.Text = "UI language";
		}
	}
}
