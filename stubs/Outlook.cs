// Stand-in for Outlook (a host program that can't be had here), with just what MainForm calls: a new
// mail item whose Display writes its To and Subject to standard output.
using System;

namespace Microsoft.Office.Interop.Outlook
{
	public enum OlItemType
	{
		olMailItem = 0
	}

	public interface Application
	{
		object CreateItem(OlItemType ItemType);
	}

	public class ApplicationClass : Application
	{
		public object CreateItem(OlItemType ItemType)
		{
			return new MailItemClass();
		}
	}

	public class MailItemClass
	{
		public string To;
		public string Subject;

		public void Display(object Modal)
		{
			Console.WriteLine("Outlook new mail: To = " + To + ", Subject = " + Subject);
		}
	}
}
