using System;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using AxShockwaveFlashObjects;
using Mono.Data.Sqlite;

namespace ABI.Tests
{
	/// <summary>
	/// Runs the directory program in a folder of its own, as its Main does, and once its window shows
	/// sends each command line ("3 ID#pw") through the Flash control's FSCommand event, with a line
	/// "--" after each.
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
			form.Shown += delegate
			{
				form.BeginInvoke(new MethodInvoker(delegate
				{
					foreach (string line in lines)
					{
						if (form.IsDisposed)
							break;
						int space = line.IndexOf(' ');
						string command = space < 0 ? line : line.Substring(0, space);
						string args = space < 0 ? "" : line.Substring(space + 1);
						fsCommand.DynamicInvoke(flash, new _IShockwaveFlashEvents_FSCommandEvent(command, args));
						Console.WriteLine("--");
					}
				}));
			};
			Application.Run(form);
		}

		/// <summary>A copy of the program's folder, with the database made from the program's SQL text as the build makes it.</summary>
		public static string NewFolder()
		{
			string here = AppDomain.CurrentDomain.BaseDirectory;
			string folder = Path.Combine(Path.GetTempPath(), "abi-" + Guid.NewGuid().ToString("N"));
			Directory.CreateDirectory(Path.Combine(folder, "dta"));
			Directory.CreateDirectory(Path.Combine(folder, "lgs"));
			foreach (string file in Directory.GetFiles(here))
				File.Copy(file, Path.Combine(folder, Path.GetFileName(file)));
			Sql(folder, File.ReadAllText(Path.Combine(here, "AbiODBC2mdb.sql")));
			// The program's settings, for the process that runs it here.
			File.Copy(Path.Combine(here, "ABI.exe.config"), Path.Combine(folder, "ABI.Tests.exe.config"), true);
			return folder;
		}

		/// <summary>Runs SQL of the test's own on the folder's database, and returns its first value.</summary>
		public static object Sql(string folder, string sql)
		{
			using (SqliteConnection cn = new SqliteConnection("Data Source=" + Path.Combine(folder, "dta", "AbiODBC2mdb.mdb")))
			{
				cn.Open();
				return new SqliteCommand(sql, cn).ExecuteScalar();
			}
		}

		/// <summary>The values the program set under this name, in order.</summary>
		public static string[] Values(string output, string name)
		{
			MatchCollection found = Regex.Matches(output, "^" + name + " = (.*?)\n(?=\\w+ = |--\n)", RegexOptions.Multiline | RegexOptions.Singleline);
			string[] values = new string[found.Count];
			for (int i = 0; i < values.Length; i++)
				values[i] = found[i].Groups[1].Value.Trim();
			return values;
		}

		/// <summary>
		/// Starts the program in the folder, sends the commands, and returns its output once it has
		/// ended; the last command should be "9 QUIT".
		/// </summary>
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
				System.Threading.Tasks.Task<string> output = p.StandardOutput.ReadToEndAsync();
				if (!p.WaitForExit(60000))
				{
					p.Kill();
					throw new TimeoutException("The program did not end: " + output.Result);
				}
				return output.Result;
			}
		}

		/// <summary>Starts the services' stand-in server on a free port, and points the program at it.</summary>
		public static Process StartServices(string folder)
		{
			System.Net.Sockets.TcpListener free = new System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0);
			free.Start();
			int port = ((System.Net.IPEndPoint)free.LocalEndpoint).Port;
			free.Stop();
			string config = Path.Combine(folder, "ABI.Tests.exe.config");
			File.WriteAllText(config, File.ReadAllText(config).Replace(":8731/", ":" + port + "/"));
			ProcessStartInfo start = new ProcessStartInfo("mono", "\"" + Path.Combine(folder, "Services.exe") + "\" " + port);
			start.UseShellExecute = false;
			start.RedirectStandardOutput = true;
			Process server = Process.Start(start);
			server.StandardOutput.ReadLine();
			return server;
		}
	}
}
