using System;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;

namespace ABI
{
	/// <summary>
	/// The loading window that shows, on its own thread, while the main window starts.
	/// </summary>
	public class frmLoading : System.Windows.Forms.Form
	{
		private static frmLoading splash;
		private readonly ManualResetEvent shown = new ManualResetEvent(false);

		public frmLoading()
		{
			this.Text = "Loading";
			this.FormBorderStyle = FormBorderStyle.FixedDialog;
			this.StartPosition = FormStartPosition.CenterScreen;
			this.ClientSize = new Size(300, 100);
			this.ControlBox = false;
			Label label = new Label();
			label.Text = "Loading...";
			label.Dock = DockStyle.Fill;
			label.TextAlign = ContentAlignment.MiddleCenter;
			this.Controls.Add(label);
			this.Shown += delegate { shown.Set(); };
			// Closed from another thread, as Application.Exit does: this window's own thread stops
			// first, so that the two threads don't work on the window at once.
			this.FormClosing += delegate
			{
				if (!this.InvokeRequired)
					return;
				ManualResetEvent stopped = new ManualResetEvent(false);
				this.BeginInvoke(new MethodInvoker(delegate
				{
					stopped.Set();
					Thread.Sleep(Timeout.Infinite);
				}));
				stopped.WaitOne(5000);
			};
		}

		public static void ShowSplashScreen()
		{
			if (splash != null)
				return;
			splash = new frmLoading();
			Thread thread = new Thread(new ThreadStart(delegate { Application.Run(splash); }));
			thread.IsBackground = true;
			thread.SetApartmentState(ApartmentState.STA);
			thread.Start();
		}

		public static void CloseForm()
		{
			frmLoading form = splash;
			splash = null;
			if (form != null && form.shown.WaitOne(5000))
				form.BeginInvoke(new MethodInvoker(form.Close));
		}
	}
}
