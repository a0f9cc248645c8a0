/*
 * Tests the editor on a live Form1. Each test gets a fresh form and temporary folder, often loads
 * a small game file from MakeTgf, drives the controls, and checks Lines, the controls or the saved
 * bytes. Modal windows are answered by Answer, whose timer runs while the click that opened them
 * waits. Dispose closes the form and deletes the folder.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using langedit;
using Xunit;

public class Form1Tests : IDisposable
{
	readonly Form1 form = new Form1();
	readonly string dir = Path.Combine(Path.GetTempPath(), "langedit" + Guid.NewGuid().ToString("N"));

	public Form1Tests()
	{
		Directory.CreateDirectory(dir);
		// Mono's file dialogs open in the folder they showed last (~/.mono/mwf_config), or, when that
		// folder is gone, in ~/Desktop after an error message: here they open in this test's folder.
		typeof(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("SetValue").Invoke(null, new object[] { "FileDialog", "LastFolder", dir });
		// Shown so that Visible reports the real state of child controls, since a control on a
		// hidden form reads as not visible.
		form.Show();
	}

	public void Dispose()
	{
		form.Dispose();
		Directory.Delete(dir, true);
	}

	// A small game file: 62 header lines, then a combo (3 entries), a radio (2), a slider, a numericupdown and a text setting.
	string MakeTgf()
	{
		var l = new[] { "ellenorzes" }.Concat(Enumerable.Range(2, 61).Select(n => "ui" + n)).ToList();
		foreach (var t in new[] { "combo", "radio", "slider", "numericupdown", "text" })
		{
			var b = Enumerable.Range(1, 44).Select(n => t + n).ToArray();
			b[0] = "c_" + t; b[3] = t; b[6] = t == "combo" ? "3" : "2";
			b[39] = "2"; b[40] = "10"; b[41] = "0,5"; b[42] = "1"; b[43] = "8";
			l.AddRange(b);
		}
		string path = Path.Combine(dir, "small.tgf");
		// Ends with CRLF, so endNewLine is true and the save test can compare bytes.
		File.WriteAllText(path, string.Join("\r\n", l) + "\r\n");
		return path;
	}

	// Clicks opener and answers, from a timer, the modal window it opens. A window still open
	// 5 s later (a message box, say) is closed, so that a failing test fails instead of hanging.
	void Answer(Button opener, Action<Form> answer)
	{
		int ticks = 0;
		var timer = new Timer { Interval = 100 };
		timer.Tick += (s, e) =>
		{
			// The newest visible window other than the editor is the one the click opened.
			var f = Application.OpenForms.Cast<Form>().LastOrDefault(o => o != form && o.Visible);
			if (f == null) return;
			// Answers only on the first tick that finds a window. Ticks count on from there, and a
			// window still open about 50 ticks later is closed.
			if (ticks++ == 0) answer(f);
			else if (ticks > 50) f.Close();
		};
		timer.Start();
		// Returns only after the modal window closes. The timer ticks meanwhile because the
		// dialog's message loop runs it.
		opener.PerformClick();
		timer.Dispose();
	}

	// Edits the interface texts in the UI language window opened by Button16, then clicks its OK.
	void EditUiLanguage(Func<string, string> edit)
	{
		Answer(form.Button16, f => { var w = (Form2)f; w.TextBox1.Text = edit(w.TextBox1.Text); w.Button1.PerformClick(); });
	}

	[Fact]
	public void LoadListsSettingsAndShowsTheFirst()
	{
		Assert.True(form.LoadTgf(MakeTgf()));
		Assert.Equal(5, form.ListBox1.Items.Count);
		Assert.Equal("Cvar1 <c_combo>", form.ListBox1.Items[0]);
		Assert.Equal("Cvar4 <c_numericupdown>", form.ListBox1.Items[3]);
		Assert.Equal("combo2", form.TextBox3.Text);
	}

	[Fact]
	public void FileWithoutMarkerIsRefused()
	{
		string path = Path.Combine(dir, "bad.tgf");
		File.WriteAllText(path, "something\r\nelse\r\n");
		Assert.False(form.LoadTgf(path));
		// The refused load leaves the list and the path as the new form had them.
		Assert.Equal(new object[] { "Cvar1 <>" }, form.ListBox1.Items.Cast<object>());
		Assert.Null(form.FilePath);
	}

	[Fact]
	public void SelectingShowsTheSettingsBoxOfItsType()
	{
		form.LoadTgf(MakeTgf());
		Assert.Equal("Cvar: 1", form.GroupBox1.Text);
		Assert.True(form.GroupBox2.Visible);
		Assert.True(form.GroupBox2.Top > form.GroupBox1.Bottom);
		Assert.Equal(new[] { "combo9", "combo20", "combo10", "combo21" }, new[] { form.TextBox7.Text, form.TextBox6.Text, form.TextBox12.Text, form.TextBox11.Text });
		Assert.True(form.TextBox12.Visible && !form.TextBox10.Visible && form.TextBox6.ReadOnly);
		form.ListBox1.SelectedIndex = 1;
		Assert.Equal("Cvar: 2", form.GroupBox1.Text);
		Assert.True(form.GroupBox3.Visible && !form.GroupBox2.Visible);
		Assert.Equal(new object[] { "radio31", "radio36", false }, new object[] { form.TextBox42.Text, form.TextBox41.Text, form.TextBox40.Visible });
		form.ListBox1.SelectedIndex = 2;
		Assert.True(form.GroupBox4.Visible && !form.GroupBox3.Visible);
		Assert.Equal(new[] { 2m, 10m }, new[] { form.NumericUpDown4.Value, form.NumericUpDown5.Value });
		// The multiplier is shown as written, not parsed.
		Assert.Equal("0,5", form.TextBox27.Text);
		form.ListBox1.SelectedIndex = 3;
		Assert.True(form.GroupBox7.Visible);
		Assert.Equal(new[] { 1m, 8m }, new[] { form.NumericUpDown8.Value, form.NumericUpDown7.Value });
		form.ListBox1.SelectedIndex = 4;
		// The text setting shows none of the four boxes.
		Assert.False(form.GroupBox2.Visible || form.GroupBox3.Visible || form.GroupBox4.Visible || form.GroupBox7.Visible);
	}

	[Fact]
	public void EditedTextsAreKeptWhenAnotherSettingIsSelected()
	{
		form.LoadTgf(MakeTgf());
		form.TextBox3.Text = "new label";
		form.TextBox7.Text = "new entry";
		form.ListBox1.SelectedIndex = 1;
		form.ListBox1.SelectedIndex = 0;
		Assert.Equal("new label", form.TextBox3.Text);
		Assert.Equal("new entry", form.TextBox7.Text);
	}

	[Fact]
	public void SaveWithoutEditKeepsEveryByte()
	{
		string path = MakeTgf();
		byte[] before = File.ReadAllBytes(path);
		form.LoadTgf(path);
		// Deleted so the assert proves that Button14 wrote the file anew.
		File.Delete(path);
		form.Button14.PerformClick();
		Assert.Equal(before, File.ReadAllBytes(path));
	}

	[Fact]
	public void UiLanguageWindowOkKeepsTheTexts()
	{
		form.LoadTgf(MakeTgf());
		EditUiLanguage(t => t.Replace("ui62", "Page %"));
		// Index 61 is the last header line and index 62 the first block line, which stays
		// unchanged.
		Assert.Equal(new[] { "ellenorzes", "ui2", "Page %", "c_combo" }, form.Lines.Where((s, n) => n < 2 || n == 61 || n == 62));
	}

	[Fact]
	public void SliderTestControlShowsPositionTimesMultiplier()
	{
		form.LoadTgf(MakeTgf());
		form.ListBox1.SelectedIndex = 2;
		form.Button13.PerformClick();
		Assert.Equal(new[] { 2, 10, 2 }, new[] { form.TrackBar1.Minimum, form.TrackBar1.Maximum, form.TrackBar1.Value });
		Assert.Equal((2 * 0.5m).ToString(), form.Label30.Text);
		form.TrackBar1.Value = 7;
		form.Button13.PerformClick();
		Assert.Equal((7 * 0.5m).ToString(), form.Label30.Text);
		// Another slider's range ends below the position: the position moves to its largest value.
		form.NumericUpDown5.Value = 5;
		form.Button13.PerformClick();
		Assert.Equal((5 * 0.5m).ToString(), form.Label30.Text);
	}

	[Fact]
	public void SaveAsBecomesTheFileThatSaveWrites()
	{
		string first = MakeTgf(), second = Path.Combine(dir, "second.tgf");
		form.LoadTgf(first);
		Answer(form.Button3, f =>
		{
			// Types the full new path into the dialog's name box, found by the suggested name, and
			// clicks Save.
			f.Controls.OfType<ComboBox>().First(c => c.Text == "small.tgf").Text = second;
			f.Controls.OfType<Button>().First(b => b.Text == "Save").PerformClick();
		});
		form.TextBox3.Text = "edited label";
		form.Button14.PerformClick();
		// The later Save writes the edit to the Save As file only.
		Assert.Contains("edited label", File.ReadAllLines(second));
		Assert.DoesNotContain("edited label", File.ReadAllLines(first));
	}

	[Fact]
	public void QuitClosesTheEditor()
	{
		form.Button1.PerformClick();
		Assert.True(form.IsDisposed);
	}

	[Fact]
	public void GameFileRoundTripChangesOnlyTheEditedLines()
	{
		string path = Path.Combine(dir, "game.tgf");
		// Copies game.tgf from the working folder.
		File.Copy("game.tgf", path);
		string[] before = File.ReadAllLines(path);
		form.LoadTgf(path);
		form.TextBox3.Text = "edited label";
		int combo = Enumerable.Range(0, form.ListBox1.Items.Count).First(i => form.Lines[62 + 44 * i + 3] == "combo");
		form.ListBox1.SelectedIndex = combo;
		form.TextBox2.Text = "edited entry";
		EditUiLanguage(t => { var a = t.Split(new[] { "\r\n" }, StringSplitOptions.None); a[2] = "edited ui"; return string.Join("\r\n", a); });
		form.SaveTgf(path);
		string[] after = File.ReadAllLines(path);
		Assert.Equal(before.Length, after.Length);
		Assert.Equal(new[] { 3, 63, 62 + 44 * combo + 7 }, Enumerable.Range(0, before.Length).Where(n => before[n] != after[n]));
		Assert.Equal(new[] { "edited ui", "edited label", "edited entry" }, new[] { after[3], after[63], after[62 + 44 * combo + 7] });
	}
}
