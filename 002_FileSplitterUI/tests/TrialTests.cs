using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.Win32;
using NUnit.Framework;

namespace FileSplitterUI.Tests
{
	/// <summary>frmMain, from its trial count on, on this test's own values in Mono's registry; the user's are put back after.</summary>
	[TestFixture, Apartment(System.Threading.ApartmentState.STA), NonParallelizable]
	public class TrialTests
	{
		private const string KeyName = "SOFTWARE\\DsplitM\\EWD\\Swing";
		private object hitval;
		private object registration;
		private readonly List<string> shown = new List<string>();
		private readonly Timer answerer = new Timer { Interval = 100 };

		[SetUp]
		public void KeepUsersValues()
		{
			RegistryKey key = Registry.CurrentUser.CreateSubKey(KeyName);
			hitval = key.GetValue("Hitval");
			registration = key.GetValue("Registration");
			shown.Clear();
			answerer.Tick += Answer;
			answerer.Start();
		}

		[TearDown]
		public void PutUsersValuesBack()
		{
			answerer.Stop();
			answerer.Tick -= Answer;
			RegistryKey key = Registry.CurrentUser.CreateSubKey(KeyName);
			Put(key, "Hitval", hitval);
			Put(key, "Registration", registration);
		}

		private static void Put(RegistryKey key, string name, object value)
		{
			if (value == null)
				key.DeleteValue(name, false);
			else
				key.SetValue(name, value);
		}

		/// <summary>Notes the text of each message box and clicks its OK.</summary>
		private void Answer(object sender, System.EventArgs e)
		{
			foreach (Form box in Application.OpenForms)
			{
				if (box.GetType().Name != "MessageBoxForm")
					continue;
				shown.Add((string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box));
				box.AcceptButton.PerformClick();
				return;
			}
		}

		private static T Field<T>(frmMain form, string name)
		{
			return (T)typeof(frmMain).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
		}

		/// <summary>Clicks Go, then lets the form run until the worker's message box has been answered.</summary>
		private void Go(frmMain form)
		{
			int answered = shown.Count;
			Field<Button>(form, "btnGo").PerformClick();
			Assert.That(Field<Button>(form, "btnGo").Enabled, Is.False, "Go is enabled while the worker runs");
			for (DateTime end = DateTime.Now.AddSeconds(20); shown.Count == answered && DateTime.Now < end; )
				Application.DoEvents();
		}

		private static void Uses(string count)
		{
			RegistryKey key = Registry.CurrentUser.CreateSubKey(KeyName);
			key.SetValue("Registration", "No");
			key.SetValue("Hitval", count);
		}

		[Test]
		public void EachStartCountsOneUse()
		{
			Uses("5");
			frmMain form = new frmMain();
			form.Show();
			Assert.That(shown, Is.EqualTo(new[] { "You have used 6 out of your 30 free evaluation Uses." }));
			Assert.That(Registry.CurrentUser.OpenSubKey(KeyName).GetValue("Hitval"), Is.EqualTo("6"));
			Assert.That(form.Visible, Is.True);
			form.Dispose();
		}

		[Test]
		public void After30UsesTheFormRefusesToOpen()
		{
			Uses("30");
			frmMain form = new frmMain();
			form.Show();
			Assert.That(shown, Has.Count.EqualTo(2));
			Assert.That(shown[0], Is.EqualTo("You have ended using your 30 Free Evaluation Uses."));
			Assert.That(Registry.CurrentUser.OpenSubKey(KeyName).GetValue("Hitval"), Is.EqualTo("30"));
			Assert.That(form.Visible, Is.False);
			// Takes the quit message that Application.Exit posts, so later message boxes of this process stay up.
			Application.DoEvents();
		}

		[Test]
		public void GoSplitsTheTypedFileIntoTheTypedFolderThenMergesItBack()
		{
			Uses("5");
			string folder = Path.Combine(Path.GetTempPath(), "fsui-" + Guid.NewGuid().ToString("N"));
			Directory.CreateDirectory(folder);
			byte[] data = new byte[1500000];
			new Random(3).NextBytes(data);
			File.WriteAllBytes(folder + ".bin", data);
			frmMain form = new frmMain();
			form.Show();
			Field<TextBox>(form, "txtFileName").Text = folder + ".bin";
			Field<TextBox>(form, "txtFolderPath").Text = folder;
			Go(form);
			File.Delete(folder + ".bin");
			Assert.That(shown[1], Does.StartWith("Done Splitting 1500000 bytes"));
			Assert.That(Directory.GetFiles(folder), Has.Length.EqualTo(2));

			Field<RadioButton>(form, "rdbMerge").Checked = true;
			Field<TextBox>(form, "txtFolderPath").Text = folder;
			Go(form);
			Assert.That(shown[2], Does.StartWith("Done Merging 1500000 bytes"));
			Assert.That(File.ReadAllBytes(Path.Combine(folder, Path.GetFileName(folder) + ".bin")), Is.EqualTo(data));
			form.Dispose();
			Directory.Delete(folder, true);
		}
	}
}
