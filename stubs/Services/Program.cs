// Stand-in for the maker's server of the two SOAP web services that the program calls through its
// ValidateSvc and UpdateDBSvc proxies. Listens on http://127.0.0.1:<port>/ (port from the command
// line, 8731 if none) and answers SOAP 1.1 POSTs: VerifyUser (the membership check) always
// refuses; UpdateDB answers the members of members.xml (beside the program) whose LAST_UPDATED is
// after the given date, as a recordset, or NO UPDATES.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Net;
using System.Text;
using System.Xml;

namespace Services
{
	class Program
	{
		const string SoapNs = "http://schemas.xmlsoap.org/soap/envelope/";
		const string ServiceNs = "http://tempuri.org/";

		static void Main(string[] args)
		{
			string prefix = "http://127.0.0.1:" + (args.Length > 0 ? args[0] : "8731") + "/";
			HttpListener listener = new HttpListener();
			listener.Prefixes.Add(prefix);
			listener.Start();
			Console.WriteLine("listening on " + prefix);
			while (true)
			{
				HttpListenerContext ctx = listener.GetContext();
				try
				{
					Answer(ctx);
				}
				catch (Exception e)
				{
					Console.Error.WriteLine(e.Message);
					ctx.Response.StatusCode = 500;
				}
				ctx.Response.Close();
			}
		}

		static void Answer(HttpListenerContext ctx)
		{
			XmlDocument request = new XmlDocument();
			request.Load(ctx.Request.InputStream);
			XmlNamespaceManager nsm = new XmlNamespaceManager(request.NameTable);
			nsm.AddNamespace("soap", SoapNs);
			XmlElement op = (XmlElement)request.SelectSingleNode("/soap:Envelope/soap:Body/*", nsm);

			string result;
			if (op.LocalName == "VerifyUser")
				result = "<loginResults><member valid='false' msg='Your membership could not be verified.' /></loginResults>";
			else if (op.LocalName == "UpdateDB")
				result = UpdateDB(op["lastUpdate", ServiceNs].InnerText);
			else
			{
				ctx.Response.StatusCode = 404;
				return;
			}

			MemoryStream body = new MemoryStream();
			XmlWriterSettings settings = new XmlWriterSettings();
			settings.Encoding = new UTF8Encoding(false);
			using (XmlWriter w = XmlWriter.Create(body, settings))
			{
				w.WriteStartElement("soap", "Envelope", SoapNs);
				w.WriteStartElement("Body", SoapNs);
				w.WriteStartElement(op.LocalName + "Response", ServiceNs);
				w.WriteElementString(op.LocalName + "Result", ServiceNs, result);
				w.WriteEndDocument();
			}
			ctx.Response.ContentType = "text/xml; charset=utf-8";
			ctx.Response.ContentLength64 = body.Length;
			ctx.Response.OutputStream.Write(body.ToArray(), 0, (int)body.Length);
		}

		// The members changed after lastUpdate (the caller's DateTime.ToString()), one <field> per column.
		static string UpdateDB(string lastUpdate)
		{
			DateTime since;
			if (!DateTime.TryParse(lastUpdate, CultureInfo.CurrentCulture, DateTimeStyles.None, out since))
				since = DateTime.Parse(lastUpdate, CultureInfo.InvariantCulture);

			XmlDocument data = new XmlDocument();
			data.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "members.xml"));
			List<XmlElement> rows = new List<XmlElement>();
			foreach (XmlElement member in data.DocumentElement.SelectNodes("member"))
			{
				// stored as yyyy-MM-ddTHH:mm:ss-05:00; compared as the local time it names
				string updated = member["LAST_UPDATED"].InnerText.Substring(0, 19);
				if (DateTime.ParseExact(updated, "s", CultureInfo.InvariantCulture) > since)
					rows.Add(member);
			}
			if (rows.Count == 0)
				return "NO UPDATES";

			XmlDocument rs = new XmlDocument();
			XmlElement recordset = rs.CreateElement("recordset");
			rs.AppendChild(recordset);
			recordset.SetAttribute("rowCount", rows.Count.ToString());
			List<string> names = new List<string>();
			foreach (XmlElement column in rows[0].SelectNodes("*"))
			{
				names.Add(column.Name);
				XmlElement field = rs.CreateElement("field");
				field.SetAttribute("name", column.Name);
				foreach (XmlElement row in rows)
					field.AppendChild(rs.CreateElement("row")).InnerText = row[column.Name].InnerText;
				recordset.AppendChild(field);
			}
			recordset.SetAttribute("fieldNames", string.Join(",", names.ToArray()));
			return rs.OuterXml;
		}
	}
}
