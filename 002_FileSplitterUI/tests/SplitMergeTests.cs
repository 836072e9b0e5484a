using System;
using System.IO;
using System.Threading;
using FileSplitter;
using NUnit.Framework;

namespace FileSplitterUI.Tests
{
	public class SplitMergeTests
	{
		private string folder;

		[SetUp]
		public void MakeFolder()
		{
			folder = Path.Combine(Path.GetTempPath(), "fs-" + Guid.NewGuid().ToString("N"));
			Directory.CreateDirectory(folder);
		}

		[TearDown]
		public void RemoveFolder()
		{
			Directory.Delete(folder, true);
		}

		private static void Wait(Action<EventHandler> done, Action<EventHandler> error, Action begin)
		{
			ManualResetEvent finished = new ManualResetEvent(false);
			done((s, e) => finished.Set());
			error((s, e) => finished.Set());
			begin();
			Assert.That(finished.WaitOne(20000), "worker did not finish");
		}

		[Test]
		public void SplitIntoPartsThenMergeRebuildsTheFile()
		{
			byte[] data = new byte[2500000];
			new Random(7).NextBytes(data);
			string source = Path.Combine(Path.GetTempPath(), "source-" + Guid.NewGuid().ToString("N") + ".bin");
			File.WriteAllBytes(source, data);
			int reports = 0;
			Splitter fs = new Splitter(source, folder, 1048576u, 1048576u);
			fs.partialSplitDone += (s, e) => reports++;
			Wait(h => fs.SplitDone += h, h => fs.SplitError += h, fs.BeginSplit);
			File.Delete(source);
			Assert.That(fs.SplitErrorMessage, Is.Null);
			Assert.That(Directory.GetFiles(folder), Has.Length.EqualTo(3));
			Assert.That(reports, Is.EqualTo(3));
			Assert.That(fs.Progress, Is.EqualTo(100));

			Merger fm = new Merger(folder, 7340032u);
			Wait(h => fm.MergeDone += h, h => fm.MergeError += h, fm.BeginMerge);
			Assert.That(fm.MergeErrorMessage, Is.Null);
			Assert.That(File.ReadAllBytes(Path.Combine(folder, Path.GetFileName(source))), Is.EqualTo(data));
		}

		[Test]
		public void ErrorsGoThroughTheErrorEvents()
		{
			Merger fm = new Merger(folder, 4194304u);
			Wait(h => fm.MergeDone += h, h => fm.MergeError += h, fm.BeginMerge);
			Assert.That(fm.MergeErrorMessage, Does.Contain("No parts"));

			Splitter fs = new Splitter(Path.Combine(folder, "missing.bin"), folder, 1048576u, 1048576u);
			Wait(h => fs.SplitDone += h, h => fs.SplitError += h, fs.BeginSplit);
			Assert.That(fs.SplitErrorMessage, Is.Not.Null);
		}
	}
}
