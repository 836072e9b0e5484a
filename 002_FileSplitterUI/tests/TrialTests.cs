using System.Collections.Generic;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.Win32;
using NUnit.Framework;

namespace FileSplitterUI.Tests
{
	/// <summary>frmMain's trial count, on this test's own values in Mono's registry; the user's are put back after.</summary>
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
	}
}
