using System;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using AxShockwaveFlashObjects;
using Mono.Data.Sqlite;

namespace ABI.Tests
{
	/// <summary>
	/// Runs the directory program in a folder of its own, as its Main does but without the message
	/// loop, and sends each command line ("3 ID#pw") through the Flash control's FSCommand event.
	/// The program finds its database beside its executable, so each run is a process started from
	/// a copy of the program's folder; what the form sets comes back as "name = value" lines.
	/// </summary>
	public static class Program
	{
		public static void Main(string[] lines)
		{
			frmLoading.ShowSplashScreen();
			MainForm form = new MainForm();
			object flash = typeof(MainForm).GetField("FlashUI", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
			Delegate fsCommand = (Delegate)typeof(AxShockwaveFlash).GetField("FSCommand", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(flash);
			foreach (string line in lines)
			{
				int space = line.IndexOf(' ');
				string command = space < 0 ? line : line.Substring(0, space);
				string args = space < 0 ? "" : line.Substring(space + 1);
				fsCommand.DynamicInvoke(flash, new _IShockwaveFlashEvents_FSCommandEvent(command, args));
			}
			Console.WriteLine("end of commands");
		}

		/// <summary>A copy of the program's folder with the database the build makes.</summary>
		public static string NewFolder()
		{
			string here = AppDomain.CurrentDomain.BaseDirectory;
			string folder = Path.Combine(Path.GetTempPath(), "abi-" + Guid.NewGuid().ToString("N"));
			Directory.CreateDirectory(Path.Combine(folder, "dta"));
			Directory.CreateDirectory(Path.Combine(folder, "lgs"));
			foreach (string file in Directory.GetFiles(here))
				File.Copy(file, Path.Combine(folder, Path.GetFileName(file)));
			File.Copy(Path.Combine(here, "dta", "AbiODBC2mdb.mdb"), Path.Combine(folder, "dta", "AbiODBC2mdb.mdb"));
			return folder;
		}

		/// <summary>Runs SQL of the test's own on the folder's database.</summary>
		public static void Sql(string folder, string sql)
		{
			using (SqliteConnection cn = new SqliteConnection("Data Source=" + Path.Combine(folder, "dta", "AbiODBC2mdb.mdb")))
			{
				cn.Open();
				new SqliteCommand(sql, cn).ExecuteNonQuery();
			}
		}

		/// <summary>Starts the program in the folder, sends the commands, and returns its output.</summary>
		public static string Run(string folder, params string[] lines)
		{
			ProcessStartInfo start = new ProcessStartInfo("mono", "\"" + Path.Combine(folder, "ABI.Tests.exe") + "\"");
			foreach (string line in lines)
				start.Arguments += " \"" + line.Replace("\"", "\\\"") + "\"";
			start.WorkingDirectory = folder;
			start.UseShellExecute = false;
			start.RedirectStandardOutput = true;
			start.EnvironmentVariables["MONO_IOMAP"] = "all";
			using (Process p = Process.Start(start))
			{
				string output = p.StandardOutput.ReadToEnd();
				p.WaitForExit();
				return output;
			}
		}
	}
}
