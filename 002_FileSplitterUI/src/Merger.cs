using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Threading;

namespace FileSplitter
{
	/// <summary>
	/// Finds the parts name.001, name.002, ... that Splitter wrote into a folder and joins them,
	/// in order, into the file name beside them, through a buffer of cacheSize bytes.
	/// </summary>
	public class Merger
	{
		public event EventHandler MergeDone;

		public event EventHandler partialMergeDone;

		public event EventHandler MergeError;

		private static readonly Regex PartName = new Regex(@"^(.+)\.(\d{3})$");

		private readonly string folder;

		private readonly uint cacheSize;

		private Thread worker;

		private volatile bool abort;

		public Merger(string folder, uint cacheSize)
		{
			this.folder = folder;
			this.cacheSize = cacheSize;
		}

		public string MergeErrorMessage { get; private set; }

		public int Progress { get; private set; }

		public double Speed { get; private set; }

		public long TotalBytesWritten { get; private set; }

		public long FileSize { get; private set; }

		public void BeginMerge()
		{
			this.worker = new Thread(this.Merge);
			this.worker.IsBackground = true;
			this.worker.Start();
		}

		public void AbortMerge()
		{
			this.abort = true;
		}

		private void Merge()
		{
			try
			{
				List<string> parts = new List<string>();
				string baseName = null;
				for (int number = 1; ; number++)
				{
					string next = baseName == null
						? Directory.GetFiles(this.folder, "*.001").FirstOrDefault(f => PartName.IsMatch(Path.GetFileName(f)))
						: baseName + "." + number.ToString("000");
					if (next == null || !File.Exists(next))
					{
						break;
					}
					baseName = PartName.Match(next).Groups[1].Value;
					parts.Add(next);
				}
				if (parts.Count == 0)
				{
					throw new FileNotFoundException("No parts (*.001, *.002, ...) found in " + this.folder);
				}
				this.FileSize = parts.Sum(p => new FileInfo(p).Length);
				byte[] buffer = new byte[Math.Max(1u, this.cacheSize)];
				Stopwatch clock = Stopwatch.StartNew();
				using (FileStream output = File.Create(baseName))
				{
					foreach (string part in parts)
					{
						using (FileStream input = File.OpenRead(part))
						{
							int read;
							while (!this.abort && (read = input.Read(buffer, 0, buffer.Length)) > 0)
							{
								output.Write(buffer, 0, read);
								this.TotalBytesWritten += read;
								this.Progress = (int)(this.TotalBytesWritten * 100 / Math.Max(1, this.FileSize));
								this.Speed = Math.Round(this.TotalBytesWritten / 1048576.0 / Math.Max(clock.Elapsed.TotalSeconds, 0.001), 2);
								this.partialMergeDone?.Invoke(this, EventArgs.Empty);
							}
						}
					}
				}
				if (!this.abort)
				{
					this.MergeDone?.Invoke(this, EventArgs.Empty);
				}
			}
			catch (Exception ex)
			{
				this.MergeErrorMessage = ex.Message;
				this.MergeError?.Invoke(this, EventArgs.Empty);
			}
		}
	}
}
