// Stand-in for the Flash player's ActiveX control, which can't be had here. It is a plain control that
// fills the form: a box where a person types a command line ("3 ID#pw": the first word is the
// command, the rest the args; Enter raises FSCommand), and a log that shows each SetVariable as
// "name = value" and the Movie path. Each SetVariable line is written to standard output too.
using System;
using System.Windows.Forms;

namespace AxShockwaveFlashObjects
{
	public delegate void _IShockwaveFlashEvents_FSCommandEventHandler(object sender, _IShockwaveFlashEvents_FSCommandEvent e);

	public class _IShockwaveFlashEvents_FSCommandEvent
	{
		public string command;
		public string args;

		public _IShockwaveFlashEvents_FSCommandEvent(string command, string args)
		{
			this.command = command;
			this.args = args;
		}
	}

	public class AxShockwaveFlash : UserControl
	{
		private readonly TextBox commandBox = new TextBox();
		private readonly TextBox log = new TextBox();
		private string movie = "";

		public event _IShockwaveFlashEvents_FSCommandEventHandler FSCommand;

		public AxShockwaveFlash()
		{
			log.Multiline = true;
			log.ReadOnly = true;
			log.ScrollBars = ScrollBars.Both;
			log.Dock = DockStyle.Fill;
			log.TabStop = false;
			commandBox.Dock = DockStyle.Top;
			commandBox.KeyPress += new KeyPressEventHandler(commandBox_KeyPress);
			Controls.Add(log);
			Controls.Add(commandBox);
		}

		public string Movie
		{
			get { return movie; }
			set
			{
				movie = value;
				Show("Movie = " + value);
			}
		}

		public void SetVariable(string name, string value)
		{
			Show(name + " = " + value);
		}

		private void Show(string line)
		{
			Console.WriteLine(line);
			log.AppendText(line + Environment.NewLine);
		}

		private void commandBox_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (e.KeyChar != '\r')
				return;
			e.Handled = true;
			string line = commandBox.Text.Trim();
			// Cleared once the key press is over: Mono's text box breaks when it changes during one.
			BeginInvoke(new MethodInvoker(commandBox.Clear));
			int space = line.IndexOf(' ');
			string command = space < 0 ? line : line.Substring(0, space);
			string args = space < 0 ? "" : line.Substring(space + 1);
			if (FSCommand != null && command != "")
				FSCommand(this, new _IShockwaveFlashEvents_FSCommandEvent(command, args));
		}
	}
}
