// Stand-in for the statistics object of a ccrpTimers6 timer (a COM timer's Stats): it keeps the
// Frequency it is given.
namespace ccrpTimers6
{
	public class Stats
	{
		public int Frequency { get; set; }
	}
}
