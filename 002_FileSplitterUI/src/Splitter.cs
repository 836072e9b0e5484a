using System;
using System.Diagnostics;
using System.IO;
using System.Threading;

namespace FileSplitter
{
	/// <summary>
	/// Copies a file into parts of at most sizeLimit bytes, named name.001, name.002, ... in the
	/// destination folder, reading through a buffer of cacheSize bytes on a background thread.
	/// </summary>
	public class Splitter
	{
		public event EventHandler SplitDone;

		public event EventHandler partialSplitDone;

		public event EventHandler SplitError;

		private readonly string fileName;

		private readonly string destinationFolder;

		private readonly uint sizeLimit;

		private Thread worker;

		private volatile bool abort;

		public Splitter(string fileName, string destinationFolder, uint cacheSize, uint sizeLimit)
		{
			this.fileName = fileName;
			this.destinationFolder = destinationFolder;
			this.CacheSize = cacheSize;
			this.sizeLimit = sizeLimit;
		}

		public uint CacheSize { get; private set; }

		public string SplitErrorMessage { get; private set; }

		public int Progress { get; private set; }

		public double Speed { get; private set; }

		public long TotalBytesWritten { get; private set; }

		public long FileSize { get; private set; }

		public void BeginSplit()
		{
			this.worker = new Thread(this.Split);
			this.worker.IsBackground = true;
			this.worker.Start();
		}

		public void AbortSplit()
		{
			this.abort = true;
		}

		private void Split()
		{
			try
			{
				byte[] buffer = new byte[Math.Max(1u, Math.Min(this.CacheSize, this.sizeLimit))];
				Stopwatch clock = Stopwatch.StartNew();
				using (FileStream input = File.OpenRead(this.fileName))
				{
					this.FileSize = input.Length;
					string baseName = Path.Combine(this.destinationFolder, Path.GetFileName(this.fileName));
					int part = 0;
					while (!this.abort && (part == 0 || this.TotalBytesWritten < this.FileSize))
					{
						part++;
						using (FileStream output = File.Create(baseName + "." + part.ToString("000")))
						{
							long written = 0;
							int read;
							while (!this.abort && written < this.sizeLimit
								&& (read = input.Read(buffer, 0, (int)Math.Min(buffer.Length, this.sizeLimit - written))) > 0)
							{
								output.Write(buffer, 0, read);
								written += read;
								this.TotalBytesWritten += read;
								this.Progress = this.FileSize == 0 ? 100 : (int)(this.TotalBytesWritten * 100 / this.FileSize);
								this.Speed = Math.Round(this.TotalBytesWritten / 1048576.0 / Math.Max(clock.Elapsed.TotalSeconds, 0.001), 2);
								this.partialSplitDone?.Invoke(this, EventArgs.Empty);
							}
						}
					}
				}
				if (!this.abort)
				{
					this.SplitDone?.Invoke(this, EventArgs.Empty);
				}
			}
			catch (Exception ex)
			{
				this.SplitErrorMessage = ex.Message;
				this.SplitError?.Invoke(this, EventArgs.Empty);
			}
		}
	}
}
