/*
 * Tests that run the directory program in a copy of its folder, feed it numbered command lines,
 * and read back the values the form sets from its output, or query its database directly. A test
 * either seeds rows of its own through Program.Sql before running or relies on the rows the
 * build's SQL puts in.
 */
using System;
using System.IO;
using System.Linq;
using System.Xml;
using Xunit;

namespace ABI.Tests
{
	/// <summary>The directory program's commands on its local database.</summary>
	public class DirectoryTests
	{
		/// <summary>
		/// Every run ends with this; Program.Run waits for the process to end and throws
		/// TimeoutException after 60 seconds otherwise.
		/// </summary>
		const string Quit = "9 QUIT";
		/// <summary>
		/// xUnit makes a new instance for each test, so each test gets its own folder and database.
		/// </summary>
		readonly string folder = Program.NewFolder();

		static XmlDocument Xml(string text)
		{
			XmlDocument doc = new XmlDocument();
			doc.LoadXml(text);
			return doc;
		}

		string Run(params string[] lines)
		{
			return Program.Run(folder, lines);
		}

		/// <summary>A member of the test's own whose membership is paid within the year.</summary>
		void AddCurrentMember(string table, string id)
		{
			// Comm_By_State rows also get a fresh GUID as UID; PAID_THRU is six months from now,
			// so a run in March writes a date in September and the membership counts as paid.
			Program.Sql(folder, "INSERT INTO " + table + " (" + (table == "Comm_By_State" ? "UID, " : "") + "ID, FIRST_NAME, LAST_NAME, LAST_UPDATED, PAID_THRU) VALUES (" +
				(table == "Comm_By_State" ? "'" + Guid.NewGuid() + "', " : "") + "'" + id + "', 'Test', 'Member', '2005-01-01 00:00:00', '" + DateTime.Now.AddMonths(6).ToString("yyyy-MM-dd HH:mm:ss") + "')");
		}

		[Fact]
		public void Start_ShowsTheMovie_AndAsksForALoginWithoutSavedUser()
		{
			string output = Run("0", Quit);
			Assert.Contains("Movie = " + folder + "\\FUI.swf", output);
			// With no saved user, UserProfile is set once, to the bare word LOGIN.
			Assert.Equal(new[] { "LOGIN" }, Program.Values(output, "UserProfile"));
		}

		[Fact]
		public void Quit_EndsTheProgram()
		{
			// Quit comes first; the loop in Program.Main stops once the form is disposed, so the
			// start command never runs.
			Assert.DoesNotContain("UserProfile", Run(Quit, "0"));
		}

		[Fact]
		public void SavedCurrentMember_GetsTheProfile()
		{
			AddCurrentMember("LocalUser_tbl", "T100");
			XmlElement member = (XmlElement)Xml(Program.Values(Run("0", Quit), "UserProfile")[0]).SelectSingleNode("/loginResults/member");
			Assert.Equal("T100", member.GetAttribute("ID"));
			Assert.Equal(63, member.Attributes.Count);
		}

		[Fact]
		public void Login_SavesTheMemberInPlaceOfTheOld_AndARestartFindsIt()
		{
			// A lapsed saved user, which the login must replace.
			Program.Sql(folder, "INSERT INTO LocalUser_tbl (ID, PAID_THRU) VALUES ('OLD', '2004-01-01 00:00:00')");
			AddCurrentMember("Comm_By_State", "T200");
			string login = Program.Values(Run("0", "3 T200#pw", Quit), "UserProfile").Last();
			Assert.Equal("T200", Xml(login).SelectSingleNode("/loginResults/member/@ID").Value);
			// group_concat over all rows shows T200 is the only row left.
			Assert.Equal("T200", Program.Sql(folder, "SELECT group_concat(ID) FROM LocalUser_tbl"));
			// 2005-06-01, the date CountFrom reports, not the 2005-01-01 the test wrote into
			// Comm_By_State.
			Assert.Equal(new DateTime(2005, 6, 1), Program.Sql(folder, "SELECT LAST_UPDATED FROM LocalUser_tbl"));
			// A fresh run with the saved member sets exactly the profile the login set.
			Assert.Equal(new[] { login }, Program.Values(Run("0", Quit), "UserProfile"));
		}

		[Fact]
		public void Login_WithAnUnknownId_IsRefused()
		{
			string refusal = Program.Values(Run("0", "3 NOSUCHID#x", Quit), "UserProfile").Last();
			Assert.Equal("false", Xml(refusal).SelectSingleNode("/loginResults/member/@valid").Value);
		}

		[Fact]
		public void HorizontalSearch_SendsTheRows_AndLogsTheQueryAndResult()
		{
			string sql = "SELECT TOP 2 ID, LAST_NAME FROM Comm_By_State";
			// a search text that is not a SELECT changes nothing
			XmlDocument result = Xml(Program.Values(Run("4 DELETE FROM Comm_By_State", "4 " + sql, Quit), "FlashP")[0]);
			Assert.Equal(new[] { "10001", "10002" }, result.SelectNodes("/MemberDetails/MemberDetails/@ID").Cast<XmlNode>().Select(n => n.Value));
			// The log holds only the SELECT, so the DELETE was neither run nor logged.
			Assert.Equal(sql, File.ReadAllText(Path.Combine(folder, "lgs", "SQLLogs.txt")).Trim());
			Assert.Equal(2, Xml(File.ReadAllText(Path.Combine(folder, "lgs", "SEARCH_RESULT.xml"))).SelectNodes("/MemberDetails/MemberDetails").Count);
			Assert.True(File.Exists(Path.Combine(folder, "lgs", "SEARCH_RESULT.xls")));
		}

		[Fact]
		public void VerticalSearch_SendsTheRows_AndLogsTheQuery()
		{
			string sql = "SELECT * FROM Comm_By_State WHERE LAST_NAME LIKE 'Sm%'";
			XmlDocument result = Xml(Program.Values(Run("5 DELETE FROM Comm_By_State", "5 " + sql, Quit), "FlashQ")[0]);
			// TOP is not needed here; both names starting Sm come back, in the table's order.
			Assert.Equal(new[] { "Smithfield", "Smalley" }, result.SelectNodes("/SearchResults/*/@LAST_NAME").Cast<XmlNode>().Select(n => n.Value));
			Assert.Equal(sql, File.ReadAllText(Path.Combine(folder, "lgs", "SQLLogs.txt")).Trim());
			Assert.Equal(2, Xml(File.ReadAllText(Path.Combine(folder, "lgs", "SEARCH_RESULT.xml"))).SelectNodes("/SearchResults/*").Count);
		}

		[Fact]
		public void Search_OnNoRows_SendsAnEmptyResult()
		{
			XmlDocument result = Xml(Program.Values(Run("5 SELECT * FROM Comm_By_State WHERE ID = 'NONE'", Quit), "FlashQ")[0]);
			Assert.Equal(0, result.SelectNodes("/SearchResults/*").Count);
		}

		[Fact]
		public void Email_OpensANewMailToTheAddress()
		{
			// The address is the part before the #.
			string output = Run("6 someone@example.org#", Quit);
			Assert.Contains("Outlook new mail: To = someone@example.org, Subject = Contact from ABI Member Directory", output);
			Assert.Equal(new[] { "true" }, Program.Values(output, "MessageSent"));
		}

		[Fact]
		public void FirmList_HoldsTheTrimmedCompanies_LastFirst_WithoutBlanks()
		{
			XmlDocument firms = Xml(Program.Values(Run("7", Quit), "FirmList")[0]);
			// Three companies in descending order, none blank.
			Assert.Equal(new[] { "Corvale Partners", "Birchwood Legal Group", "Ardley & Vance" }, firms.SelectNodes("/local_ds/Comm_By_State/@label").Cast<XmlNode>().Select(n => n.Value));
		}

		[Fact]
		public void CountFrom_SendsTheLastUpdate()
		{
			Assert.Equal(new DateTime(2005, 6, 1), DateTime.Parse(Program.Values(Run("8 CountFrom", Quit), "lastDate_str")[0]));
		}
	}
}
