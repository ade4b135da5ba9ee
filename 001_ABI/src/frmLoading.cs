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
			this.Text = "ABI Member Directory";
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
