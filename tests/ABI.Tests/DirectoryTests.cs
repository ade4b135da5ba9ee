using Xunit;

namespace ABI.Tests
{
	public class DirectoryTests
	{
		[Fact]
		public void Probe()
		{
			string folder = Program.NewFolder();
			string output = Program.Run(folder, "0", "7");
			System.IO.File.WriteAllText("/tmp/probe.txt", output);
		}
	}
}
