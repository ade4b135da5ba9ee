using System.Net.NetworkInformation;

namespace ABI
{
	/// <summary>
	/// Tells whether a network connection is up, before the program reaches its online services.
	/// </summary>
	public class InternetCS
	{
		public static bool IsConnectedToInternet()
		{
			return NetworkInterface.GetIsNetworkAvailable();
		}
	}
}
