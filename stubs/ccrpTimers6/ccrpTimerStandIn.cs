// Stand-in for the ccrpTimers6 library's ccrpTimer (a COM timer): a Windows Forms timer, so the
// Timer event comes on the UI thread that made it, with the milliseconds since the last one.
using System.Diagnostics;

namespace ccrpTimers6
{
	public class ccrpTimerStandIn : ccrpTimer
	{
		private readonly System.Windows.Forms.Timer timer = new System.Windows.Forms.Timer();
		private readonly Stopwatch sinceLast = new Stopwatch();
		private readonly Stats stats = new Stats();

		public event __ccrpTimer_TimerEventHandler Timer;

		public ccrpTimerStandIn()
		{
			timer.Tick += (sender, e) =>
			{
				int milliseconds = (int)sinceLast.ElapsedMilliseconds;
				sinceLast.Restart();
				Timer?.Invoke(milliseconds);
			};
		}

		public int Interval
		{
			get { return timer.Interval; }
			set { timer.Interval = value; }
		}

		public bool Enabled
		{
			get { return timer.Enabled; }
			set
			{
				if (value && !timer.Enabled) sinceLast.Restart();
				timer.Enabled = value;
			}
		}

		public Stats Stats
		{
			get { return stats; }
		}

		public void About()
		{
		}
	}
}
