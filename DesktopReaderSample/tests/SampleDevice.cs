using System;
using System.IO;
using System.Threading;
using System.Windows.Forms;

namespace DesktopReaderSample.Tests
{
	/// <summary>
	/// A fresh copy of the sample reader device of stubs/ReaderDevice in a folder of its own, which
	/// READER_DEVICE names for the device stand-in.
	/// </summary>
	public sealed class SampleDevice : IDisposable
	{
		public readonly string Folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());

		public SampleDevice()
		{
			string top = AppDomain.CurrentDomain.BaseDirectory;
			while (!Directory.Exists(Path.Combine(top, "stubs"))) top = Path.GetDirectoryName(top);
			Directory.CreateDirectory(Folder);
			foreach (string file in Directory.GetFiles(Path.Combine(top, "stubs", "ReaderDevice", "sample")))
				File.Copy(file, Path.Combine(Folder, Path.GetFileName(file)));
			Environment.SetEnvironmentVariable("READER_DEVICE", Folder);
		}

		public void Write(string name, string text) { File.WriteAllText(Path.Combine(Folder, name), text); }

		public void Remove(string name) { File.Delete(Path.Combine(Folder, name)); }

		/// <summary>Puts the sample's other finger on the scanner.</summary>
		public void ChangeFinger() { File.Copy(Path.Combine(Folder, "finger2"), Path.Combine(Folder, "finger"), true); }

		/// <summary>Runs the message loop until done holds or seconds have passed.</summary>
		public static void PumpUntil(Func<bool> done, int seconds)
		{
			DateTime deadline = DateTime.Now.AddSeconds(seconds);
			while (!done() && DateTime.Now <= deadline)
			{
				Application.DoEvents();
				Thread.Sleep(10);
			}
		}

		public void Dispose()
		{
			Environment.SetEnvironmentVariable("READER_DEVICE", null);
			Directory.Delete(Folder, true);
		}
	}
}
