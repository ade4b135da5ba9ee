using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Xml;
using Xunit;

namespace ABI.Tests
{
	/// <summary>The commands that go through the online services, with their stand-in server running.</summary>
	public class OnlineServicesTests : IDisposable
	{
		const string Quit = "9 QUIT";
		readonly string folder = Program.NewFolder();
		/// <summary>
		/// Started in the constructor and killed in Dispose, so each test has its own server on its
		/// own port.
		/// </summary>
		readonly Process server;

		public OnlineServicesTests()
		{
			server = Program.StartServices(folder);
		}

		public void Dispose()
		{
			server.Kill();
		}

		[Fact]
		public void SavedLapsedMember_IsCheckedRemotely_AndRefused()
		{
			// PAID_THRU in 2004 makes the saved member lapsed, so the program asks the server,
			// whose VerifyUser always refuses.
			Program.Sql(folder, "INSERT INTO LocalUser_tbl (ID, PAID_THRU) VALUES ('10002', '2004-12-31 00:00:00')");
			XmlDocument answer = new XmlDocument();
			answer.LoadXml(Program.Values(Program.Run(folder, "0", Quit), "UserProfile").Single());
			Assert.Equal("false", answer.SelectSingleNode("/loginResults/member/@valid").Value);
		}

		[Fact]
		public void OnlineUpdate_WritesTheNewerMembers_ThenHasNoUpdates()
		{
			// The first update downloads five newer members; the second finds none, as the last
			// update date has moved past 2006.
			string output = Program.Run(folder, "0", "8 start", "8 CountFrom", "8 start", "7", Quit);
			string[] downloads = Program.Values(output, "Umsg");
			Assert.Equal(2, downloads.Length);
			XmlDocument rows = new XmlDocument();
			rows.LoadXml(downloads[0]);
			Assert.Equal(5, rows.SelectNodes("/NewDataSet/Table1").Count);
			Assert.Equal("<NewDataSet />", downloads[1]);
			// Eight rows in all, with member 10001 changed in place by the download.
			Assert.Equal(8L, Program.Sql(folder, "SELECT COUNT(*) FROM Comm_By_State"));
			Assert.Equal("Whitcombe Ardley & Vance", Program.Sql(folder, "SELECT COMPANY FROM Comm_By_State WHERE ID = '10001'"));
			Assert.True(File.Exists(Path.Combine(folder, "lgs", "DOWNLOAD_RESULT.xml")));
			Assert.True(DateTime.Parse(Program.Values(output, "lastDate_str").Single()) > new DateTime(2006, 1, 1));
			Assert.Contains("label=\"Whitcombe Ardley &amp; Vance\"", Program.Values(output, "FirmList").Single());
		}
	}
}
