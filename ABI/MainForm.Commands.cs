/*
 * Runs the directory's desktop window, whose whole user interface is a Flash movie, and answers
 * the movie's FSCommand calls. FlashUI_FSCommand rebuilds the database connection string on every
 * call and then switches on the command number. The commands cover login from the local cache or
 * the member table, searches written by the movie, an Outlook mail, the firm list, an online
 * update, and quit. Replies go back to the movie as XML strings through FlashUI.SetVariable. All
 * cases share local_ds and Comm_By_State_da, and each case overwrites the adapter's SelectCommand
 * text. The login steps need LocalUser_tbl and MaxDate filled first, as case 0 does.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Xml;
using System.IO;
using System.Web.Services;
using System.Xml.XPath;
using System.Xml.Xsl;
using libMain;
using System.Timers;

namespace ABI
{
	public partial class MainForm : System.Windows.Forms.Form
	{
/// <summary>
/// Windows Forms hosting an ActiveX control such as the Flash player needs a single-threaded
/// apartment on the UI thread, and the Outlook COM calls in case 6 also run on this thread.
/// </summary>
[STAThread]
		static void Main() 
		{
			// The splash starts on its own thread before the MainForm constructor runs, so it is
			// up while InitializeComponent works. Cases 0, 3 and 7 close it through
			// frmLoading.CloseForm.
			frmLoading.ShowSplashScreen();
			Application.Run(new MainForm());
		}

		private void FlashUI_Enter(object sender, System.EventArgs e)
		{
			// Each time the control gets focus, the movie is loaded again from the program folder.
			// Its FSCommand calls then drive the handler below.
			this.FlashUI.Movie = Application.StartupPath + "\\FUI.swf";
		}

		private bool CheckForInternetConnection()
		{
			return InternetCS.IsConnectedToInternet();
		}

		/// <summary>
		/// Turns row 0 of LocalUser_tbl into &lt;loginResults&gt;&lt;member
		/// .../&gt;&lt;/loginResults&gt;, with one attribute per column, e.g. &lt;member
		/// FIRST_NAME="..." ID="..." /&gt;, and hands it to the movie as UserProfile. With no row 0
		/// the indexer throws, and the empty catch leaves the movie without a reply.
		/// </summary>
		private void SendUserToFlash()
		{
			try 
			{
			System.IO.StringWriter sw = new System.IO.StringWriter();
			System.Xml.XmlTextWriter xmlw = new System.Xml.XmlTextWriter(sw);

			// The argument true writes standalone="yes" into the XML declaration.
			xmlw.WriteStartDocument(true);
			xmlw.WriteStartElement("loginResults");
			xmlw.WriteStartElement("member");

			foreach (System.Data.DataColumn col in local_ds.LocalUser_tbl.Columns)
			{
				xmlw.WriteAttributeString(col.ColumnName, local_ds.LocalUser_tbl[0][col.ColumnName].ToString());
			}		
            
			
			xmlw.WriteEndElement();
			xmlw.WriteEndElement();
			// The XML writer is flushed first so that its buffered output reaches the
			// StringWriter. ToString still returns that text after Close.
			xmlw.Flush();
			sw.Flush();
			sw.Close();
			xmlw.Close();
			this.FlashUI.SetVariable("UserProfile",sw.ToString());

		}
		catch {}
	}

		/// <summary>
		/// Returns DateTime.Compare of PAID_THRU against today's date one year back. Negative means
		/// the membership was paid through a date more than a year ago; 0 or positive means it is
		/// current. E.g. paid through 13 months ago gives a negative result, which sends callers to
		/// the online check; 11 months ago gives a positive one.
		/// </summary>
		private int VerifyLocalMembership()
		{
			System.DateTime membershipDate = System.DateTime.Now.Date.AddYears(-1);

			// The value goes to text and back, so Convert.ToDateTime parses it with the current
			// culture.
			System.DateTime PaidThru = System.Convert.ToDateTime(local_ds.LocalUser_tbl[0].PAID_THRU.ToString());
			int result = System.DateTime.Compare(PaidThru, membershipDate);
			return result;
		}

		/// <summary>
		/// Sends the last local update time and the member ID to the validation service and passes
		/// its reply string unchanged to the movie as UserProfile. MaxDate must already hold a row
		/// 0. Any failure, including being offline, ends in the empty catch with no reply sent.
		/// </summary>
		private void VerifyRemoteMembership(string idNum)
		{
			// verify user online and login user
			try
			{
				DateTime lastLocalUpdate = local_ds.MaxDate[0].LAST_UPDATED;
				ABI.ValidateSvc.ABI_ValidateService webREF = new ABI.ValidateSvc.ABI_ValidateService();
				string strREF = webREF.VerifyUser(lastLocalUpdate.ToString(),idNum).ToString();
				this.FlashUI.SetVariable("UserProfile", strREF.ToString());
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Downloads rows changed since the newest local LAST_UPDATED and writes each one into
		/// Comm_By_State. The reply is either the text NO UPDATES or XML with a recordset element
		/// carrying rowCount and fieldNames, plus one field element per field whose children hold
		/// that field's value for each row in turn. E.g. fieldNames "UID,PAID_THRU" with rowCount 2
		/// gives two columns, and the second child of field 0 is row 1's UID.
		/// </summary>
		private void GetOnlineUpdate()
		{
			try
			{
				DateTime lastLocalUpdate = local_ds.MaxDate[0].LAST_UPDATED;
				ABI.UpdateDBSvc.ABI_UpdateService webREF = new ABI.UpdateDBSvc.ABI_UpdateService();
				string strREF = webREF.UpdateDB(lastLocalUpdate.ToString());

				System.Data.DataSet dsREF = new System.Data.DataSet();
				System.Data.DataTable tblREF = new System.Data.DataTable();

				dsREF.Tables.Add(tblREF);
				
				System.Xml.XmlDocument xDoc = new XmlDocument();

				if (strREF == "NO UPDATES")
				{
					// With no updates, the movie still gets Umsg, here the XML of the empty data
					// set.
					this.FlashUI.SetVariable("Umsg", dsREF.GetXml());
				}
				else
				{
				
					xDoc.LoadXml(strREF);
					xDoc.PreserveWhitespace = false;

					//Get Number of Rows Affected
					XmlNode node = xDoc.SelectSingleNode("//recordset");
					XmlNodeList nodeList = xDoc.SelectNodes("//field");
					// Convert.ToInt16 caps rowCount at 32767. A larger or missing value throws,
					// and the outer catch drops the whole update.
					int numRowsAffected = Convert.ToInt16(node.Attributes["rowCount"].Value);
					string fieldsAffected= node.Attributes["fieldNames"].Value;

					// Names are split on commas only, so any spaces around them stay in the column
					// names. A repeated name makes Columns.Add throw, which ends the update.
					string[] arrFieldsAffected = 
						fieldsAffected.Split(new Char[] {','});

					for (int i = 0; i < arrFieldsAffected.Length; i++ )
					{
						tblREF.Columns.Add(arrFieldsAffected[i]);						
					}

					string xmlNode ="";
					string userid = "";
					string xmlValue ="";
					string item = "";

					for (int i=0; i < numRowsAffected; i++)
					{
						// Row i takes child i of every field element. Field elements are matched
						// to fieldNames by position s, not by their own names.
						System.Data.DataRow nr = tblREF.NewRow();
						nr.BeginEdit();
						for (int s =0; s < arrFieldsAffected.Length; s++)
						{
							try 
							{
								// XmlNodeList returns null for an index past its end. A field with
								// fewer children than rowCount therefore throws
								// NullReferenceException here, and the message box below reports
								// it for that cell.
								nr[arrFieldsAffected[s]] 
								= nodeList[s].ChildNodes[i].InnerText;
								// The data row keeps the raw text; only xmlValue, trimmed below,
								// goes into the database write.
								xmlValue = nodeList[s].ChildNodes[i].InnerText;

								// The first attribute of the field element names the column. This
								// name, not fieldNames, decides the trimming below and which value
								// is taken as UID.
								item = nodeList[s].Attributes.Item(0).Value;
								try 
								{
									//keeps only the integer part of these numeric fields
									if (item =="MAIN_REC" || item == "YRS_PRACT")
									{
										// E.g. "12.0" becomes "12"; a value with no dot is kept
										// whole.
										char[] delim = {'.'};
							
										string[] trimmed = xmlValue.Split(delim);
										xmlValue = trimmed[0];
									}

									if (item == "PAID_THRU" || item == "LAST_UPDATED")
									{
										// Turns a value shaped like yyyy-MM-ddTHH:mm:ss-hh:mm into
										// "yyyy-MM-dd HH:mm:ss", dropping the offset after the
										// minus. A value with no T throws on content[1], and the
										// empty catch keeps the value as it came. With a + offset,
										// the seconds part keeps the offset text, because the
										// split is on '-' only.
										string[] content = xmlValue.Split(new char[]{'T'});
										string[] timeStr = content[1].Split(new char[]{'-'});
										string[] time = timeStr[0].Split(new char[]{':'});

										xmlValue = content[0] + " " + time[0] + ":" + time[1] + ":" + time[2];								
									}
								} 
								catch 
								{
								
								}
							
								// xmlNode collects every field of the current row through libMain
								// and is emptied after the row is written.
								xmlNode = libMain.libXMLFunctions.puttxtinxml(xmlNode, item, xmlValue);
								if (item == "UID")
								{
									// UID selects the database row that the write below updates.
									userid = xmlValue;
								}
							}
							catch (Exception e)
							{
								// Shows one message box per failing cell; the loop then goes on
								// with the next field.
								MessageBox.Show(e.Message);
							}
						}

						nr.EndEdit();
						tblREF.Rows.Add(nr);
						// AcceptChanges marks each added row Unchanged, so tblREF holds no pending
						// changes when it is merged.
						tblREF.AcceptChanges();
						try
						{	
							// Writes the collected fields into Comm_By_State for the row whose UID
							// matches. If this write fails, the row is skipped and the loop goes
							// on.
							libMain.XMLDB.WriteToDB("Comm_By_State", xmlNode, "UID='" + userid + "'", 2, Application.StartupPath + "\\dta\\AbiODBC2mdb.mdb;Jet OLEDB:Database Password=<DB_PASSWORD>;");
							xmlNode ="";
						}
						catch
						{
						}
					}

					try 
					{
						// The path is relative, so the file goes under lgs in the current working
						// directory, while the other logs use the program folder.
						dsREF.WriteXml("lgs\\DOWNLOAD_RESULT.xml");
						local_ds.Merge(dsREF);
						local_ds.AcceptChanges();
						Comm_By_State_da.Update(this.local_ds.Comm_By_State);
						// Umsg carries the downloaded rows to the movie as XML.
						this.FlashUI.SetVariable("Umsg", dsREF.GetXml());
					} 
					catch 
					{
				
					}
				}
			} 
			catch 
			{
			}
		}

		/// <summary>
		/// e.command must parse as a 16-bit number. Text that doesn't makes Convert.ToInt16 throw,
		/// outside every try in this method.
		/// </summary>
		private void FlashUI_FSCommand(object sender, AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent e)
		{
			try
			{
				// Both connections get the same string on every command, and the adapters built in
				// InitializeComponent run on Local_cn. Comm_By_State and ABI_COMMITTEES are
				// emptied so that each command starts from empty tables.
				string cnS = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\\dta\\AbiODBC2mdb.mdb;Jet OLEDB:Database Password=" + dbPassword;
				cn.ConnectionString = cnS;
				Local_cn.ConnectionString = cnS;
				this.local_ds.Comm_By_State.Clear();
				this.local_ds.ABI_COMMITTEES.Clear();
			}
			catch
			{
			}

			// Commands 1 and 2 do nothing, and a number with no case leaves the switch unhandled.
			switch (Convert.ToInt16(e.command))
			{
				case 0:
					//this is the name fill
					try 
					{
						localUser_da.Fill(this.local_ds.LocalUser_tbl);
						// MaxDate is filled here too, because VerifyRemoteMembership and case 3
						// read its row 0.
						LAST_UPDATED_da.Fill(this.local_ds.MaxDate);
						int localTblResults = this.local_ds.LocalUser_tbl.Rows.Count;

						// With no cached user, the movie gets the reply LOGIN.
						if (localTblResults <= 0)
						{
							frmLoading.CloseForm();							
							this.FlashUI.SetVariable("UserProfile","LOGIN");
						}

						else if (localTblResults > 0)
						{						
							// If the membership was paid through more than a year ago, the online
							// service is asked; otherwise the cached profile is sent.
							if (VerifyLocalMembership() < 0)
								{
									VerifyRemoteMembership(local_ds.LocalUser_tbl[0].ID.ToString());
								}
							else
							{
								SendUserToFlash();
							}
						}
					} 
					catch 
					{
					}
					break;
				case 1:
					break;
				case 2:
					break;
				case 3:
					
					//authenticate member and add to local_ds.LocalUser_tbl
					try
					{

							
						//get password and UID from actionscript - e.args
						

						string[] uid_password = e.args.Split(new Char[] {'#'});

						// Only one user is cached. The old row is deleted and the DELETE is sent
						// before the lookup, so the cache stays empty if the lookup finds nobody.
						if (local_ds.LocalUser_tbl.Rows.Count > 0)
						{
							local_ds.LocalUser_tbl.Rows[0].Delete();
							localUser_da.Update(local_ds.LocalUser_tbl);
						}

						System.Data.DataTable path = new System.Data.DataTable();			

						// OLE DB binds ? by position, so the name @ID is only a label. The ID is
						// the part of e.args before the first #.
						Comm_By_State_da.SelectCommand.CommandText = "SELECT TOP 1 [Comm_By_State].* FROM [Comm_By_State] WHERE [Comm_By_State].[ID] = ?";
						Comm_By_State_da.SelectCommand.Parameters.Clear();
						Comm_By_State_da.SelectCommand.Parameters.AddWithValue("@ID", uid_password[0]);

						try
						{
							Comm_By_State_da.Fill(path);
						}
						finally
						{
							// The parameter is cleared in finally, so the shared SelectCommand
							// carries nothing into the search cases, which set only its text.
							Comm_By_State_da.SelectCommand.Parameters.Clear();
						}
						if (path.Rows.Count > 0)
						{	
							System.Data.DataRow nr = local_ds.LocalUser_tbl.NewRow();
							nr.BeginEdit();
							nr["PREFIX"] = path.Rows[0]["PREFIX"].ToString();
							nr["FIRST_NAME"] = path.Rows[0]["FIRST_NAME"].ToString();
							nr["MIDDLE_NAME"] = path.Rows[0]["MIDDLE_NAME"].ToString();							
							nr["LAST_NAME"] = path.Rows[0]["LAST_NAME"].ToString();							
							nr["ID"] = path.Rows[0]["ID"].ToString();							
							nr["EMAIL"] = path.Rows[0]["EMAIL"].ToString();
							// MaxDate must have been filled since the last firm list, because case
							// 7 clears every table of local_ds.
							nr["LAST_UPDATED"] = System.Convert.ToDateTime(local_ds.MaxDate[0][0].ToString());
							nr["PAID_THRU"] = System.Convert.ToDateTime(path.Rows[0]["PAID_THRU"].ToString());
							nr.EndEdit();
							// InsertAt 0 puts the new user where VerifyLocalMembership and
							// SendUserToFlash read.
							local_ds.LocalUser_tbl.Rows.InsertAt(nr, 0);

							// Sends the INSERT for the new row.
							localUser_da.Update(local_ds.LocalUser_tbl);
							if (VerifyLocalMembership() < 0)
							{
								VerifyRemoteMembership(uid_password.GetValue(0).ToString());
							}
							else
							{
								frmLoading.CloseForm();
								SendUserToFlash();
							}
						}


						else
						{
							// No member has that ID, so the movie gets a loginResults with
							// valid='false' and a message to show.
							System.Text.StringBuilder xmlResults = new System.Text.StringBuilder();
							xmlResults.Append("<loginResults>");
							xmlResults.Append("<member valid='false' ");
							xmlResults.Append("msg='Please check your info and try again." +
								"\n\n\nIf you still cannot login, your membership may have " +
								"lapsed.  Please contact ABI for assistance\n(555)" +
								" 010-0199.' />");
							xmlResults.Append("</loginResults>");
							this.FlashUI.SetVariable("UserProfile", xmlResults.ToString());

						}

					}
					catch
					{

					}
					
					break;
				case 4:
					//horizontal search

					try
					{
						System.Data.DataSet searchResults = new System.Data.DataSet("MemberDetails");
						// tbl.Clone copies the MemberDetails columns without rows, and the fill
						// below goes into that copy by name.
						searchResults.Tables.Add(tbl.Clone());
						// the movie sends the whole query: a search runs a SELECT only
						if (!e.args.TrimStart().StartsWith("SELECT", StringComparison.OrdinalIgnoreCase))
							throw new ArgumentException("A search runs a SELECT only.");
						// The movie's text becomes the shared query and stays there until another
						// case replaces it.
						Comm_By_State_da.SelectCommand.CommandText = e.args;
						Comm_By_State_da.Fill(searchResults.Tables[tbl.TableName]);

						foreach (System.Data.DataColumn col in searchResults.Tables[tbl.TableName].Columns)
						{
							// Attribute mapping makes GetXml write each result row as one element
							// with its values as attributes.
							col.ColumnMapping = System.Data.MappingType.Attribute;
						}

						
						try
						{
							// A StreamWriter opened on a path overwrites the file, so SQLLogs.txt
							// holds only the latest query. In this case it is written after the
							// fill, so a query that fails is not logged.
							StreamWriter logSQL =
								new StreamWriter(Application.StartupPath + "\\lgs\\SQLLogs.txt");

								logSQL.WriteLine(Comm_By_State_da.SelectCommand.CommandText);
							logSQL.Close();
						}
						catch{}

						try
						{
							searchResults.WriteXml(Application.StartupPath + "\\lgs\\SEARCH_RESULT.xml");
							// The same XML is written a second time under an .xls name.
							searchResults.WriteXml(Application.StartupPath + "\\lgs\\SEARCH_RESULT.xls");
						}
						catch{}
						
						this.FlashUI.SetVariable("FlashP",searchResults.GetXml());
					}
					catch{}
					break;
				case 5:
					try
					{
						//vertical search
						System.Data.DataSet searchResults = new System.Data.DataSet("SearchResults");
						if (!e.args.TrimStart().StartsWith("SELECT", StringComparison.OrdinalIgnoreCase))
							throw new ArgumentException("A search runs a SELECT only.");
						Comm_By_State_da.SelectCommand.CommandText = e.args;

						try
						{
							// Unlike case 4, the query is logged before the fill, so a failing
							// query is still recorded.
							StreamWriter logSQL = new System.IO.StreamWriter(Application.StartupPath + "\\lgs\\SQLLogs.txt");
							logSQL.WriteLine(Comm_By_State_da.SelectCommand.CommandText);
							logSQL.Close();
						}
						catch{}
						
						// Filling a DataSet goes through the adapter's table mapping, so the
						// result table is named Comm_By_State, not Table; Tables[0] below finds it
						// either way.
						Comm_By_State_da.Fill(searchResults);
						
						foreach (System.Data.DataColumn col in searchResults.Tables[0].Columns)
						{
							col.ColumnMapping = System.Data.MappingType.Attribute;
						}

						try
						{
							searchResults.WriteXml(Application.StartupPath + "\\lgs\\SEARCH_RESULT.xml");

							searchResults.WriteXml(Application.StartupPath + "\\lgs\\SEARCH_RESULT.xls");
						}
						catch{}

						this.FlashUI.SetVariable("FlashQ",searchResults.GetXml());

					}
					catch{}

					break;

				case 6:
					//this is for sending email
					string[]MyEmailAddr = e.args.Split(new Char[] {'#'});

					try 
					{
						try 
						{
							// Outlook is driven through COM, and Display opens the message for the
							// user to finish instead of sending it.
							Microsoft.Office.Interop.Outlook.Application MyApp =
								new Microsoft.Office.Interop.Outlook.ApplicationClass();
                                    
							Microsoft.Office.Interop.Outlook.MailItemClass ThisItem = 
								(Microsoft.Office.Interop.Outlook.MailItemClass)
								(MyApp.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem));
							ThisItem.To = MyEmailAddr[0];
							ThisItem.Subject = "Contact from ABI Member Directory";
							ThisItem.Display(new object());
						} 
						catch 
						{
							MessageBox.Show("The ABI Directory requires Microsoft Outlook to send emails.");
							// The exception is rethrown so that the outer catch reports
							// MessageSent false to the movie.
							throw;
						}
						this.FlashUI.SetVariable("MessageSent","true");
					} 
					catch 
					{
						this.FlashUI.SetVariable("MessageSent","false");
					}
					break;

				case 7:
					//this is the firm list
					try
					{
						local_ds.Comm_By_State.Clear();
						// Selects the distinct trimmed company names, with blanks and nulls
						// dropped, in descending order under the column name label.
						Comm_By_State_da.SelectCommand.CommandText = "SELECT DISTINCT Trim(Comm_By_State.COMPANY) AS label FROM Comm_By_State WHERE Trim(Comm_By_State.COMPANY) Is Not Null AND Trim(Comm_By_State.COMPANY) <> '' ORDER BY Trim(Comm_By_State.COMPANY) DESC;";

						// local_ds.Clear empties every table in local_ds, LocalUser_tbl and
						// MaxDate included. Case 3 therefore needs MaxDate filled again, by case 0
						// or by case 8 CountFrom, before the next login.
						local_ds.Clear();
						Comm_By_State_da.Fill(local_ds.Comm_By_State);

						foreach (System.Data.DataColumn col in this.local_ds.Comm_By_State.Columns)
						{
							col.ColumnMapping = System.Data.MappingType.Attribute;
						}

						frmLoading.CloseForm();
						// The whole local_ds goes to the movie as FirmList; after the clear above,
						// Comm_By_State is the only table in it with rows.
						this.FlashUI.SetVariable("FirmList",local_ds.GetXml());
						local_ds.Comm_By_State.Clear();
					}
					catch{}
					
					break;

				case 8:
					try
					{
						// GetIsNetworkAvailable reports only whether a network interface is up,
						// not whether the services answer.
						if(CheckForInternetConnection())
						{

							// CountFrom refreshes MaxDate and sends its date as text, and start
							// runs the update; any other args does nothing.
							if (e.args == "CountFrom")
							{
								local_ds.MaxDate.Clear();
								LAST_UPDATED_da.Fill(local_ds.MaxDate);
								System.DateTime lastUpdated = local_ds.MaxDate[0].LAST_UPDATED;
							

								this.FlashUI.SetVariable("lastDate_str",lastUpdated.ToString());
							}
							else if (e.args =="start")
							{
								GetOnlineUpdate();
							}
						}
					
						else
						{
							System.Windows.Forms.MessageBox.Show("Sorry, you don't have an internet connection " +
								"currently available. Please check your ISP.");
						}
					}
					catch{}

					break;

				case 9:
					try
					{
						// Only the exact text QUIT ends the application; Dispose in MainForm
						// guards against running twice during that exit.
						if (e.args == "QUIT")
						{
							Application.Exit();
						}
					}
					catch{}
				break;
			}

		}
	}
}
