// Part of the VT Plus device stand-in: the measurement it streams in serial mode, 50 samples a second
// from a simple breathing pattern (15 breaths a minute, 1.2 s inspiration, 500 mL tidal volume,
// half-sine flow, PEEP 5 and peak 20 cmH2O plus the airway resistance's share). The low and the high
// pressure port each show a closed circuit that leaks slowly: from the start of the stream, 40 cmH2O on
// the low and 50 psi on the high port, falling with a time constant of 300 s (about 0.13 cmH2O and
// 0.17 psi in the first second), so a leak test on either port measures a pressure drop.
// Signal packet 's' (23 bytes): 3 signs (64 flow, 32 volume, 16 airway, 8 low, 4 high pressure,
// 1 oxygen), 4 states (64 a breath starts), 5-6 flow in 1/100 L/min, 7-8 volume in 1/10 mL,
// 9-10 oxygen in 1/10 %, 11-12 airway, 13-14 low pressure in 1/10 cmH2O, 15-16 high pressure in
// 1/10 psi, 17-18 barometric pressure in 1/10 mmHg, 19-20 the sample counter. Parameter packet 'j' (41 bytes), after each breath: two bytes each for
// ET, IT (1/100 s), TVI, TVE (1/10 mL), IE, BR (1/10 /min), MV (mL/min), PIF, PEF (1/100 L/min),
// PIP, PEEP, MAP, IPP (1/10 cmH2O), IHT, EHT, OL, TEMP, RELHUM (1/10) at bytes 3 to 38.
// With --garble N every Nth signal packet leaves with a wrong checksum, as line noise would leave it;
// with --trace each signal packet is printed (counter, flow, volume, airway pressure as sent).
using System;
using System.Diagnostics;
using System.Globalization;
using System.Linq;
using System.Threading;

namespace VTPlusDevice
{
    internal sealed class Breathing
    {
        private const int Rate = 50, Period = 200, Inspiration = 60;
        private const double TidalVolume = 500, Peep = 5, Peak = 20, Resistance = 0.1, Barometric = 760;
        private const double LowPressure = 40, HighPressure = 50, LeakTime = 300;

        private readonly PseudoTerminal line;
        private readonly int garble;
        private readonly bool trace;
        private volatile char mode = '0';
        private int counter = 100, signals;
        private double flowMax, flowMin, pressureMax, pressureSum;

        public Func<int> AmbientCelsius = () => 20;

        public Breathing(PseudoTerminal line, int garble, bool trace)
        {
            this.line = line;
            this.garble = garble;
            this.trace = trace;
            new Thread(Run) { IsBackground = true }.Start();
        }

        /// <summary>Serial mode: '1' signal packets, '2' parameter packets, '3' both, anything else silence.</summary>
        public void Stream(char serialMode) => mode = serialMode;

        private void Run()
        {
            var clock = Stopwatch.StartNew();
            long closedAt = -1;
            for (long sample = 1; ; sample++)
            {
                int wait = (int)(sample * 1000 / Rate - clock.ElapsedMilliseconds);
                if (wait > 0) Thread.Sleep(wait);
                if (mode != '1' && mode != '2' && mode != '3') { closedAt = -1; continue; }
                if (closedAt < 0) closedAt = sample;
                int phase = counter % Period;
                if (phase == 0 && counter > 100 && mode != '1') line.Write(Parameters());
                if (mode != '2') Signal(phase, Math.Exp(-(double)(sample - closedAt) / Rate / LeakTime));
                counter = counter == ushort.MaxValue ? 2 : counter + 1;
            }
        }

        /// <param name="held">The share of its first pressure the leaking circuit still holds.</param>
        private void Signal(int phase, double held)
        {
            double t = (double)phase / Rate, ti = (double)Inspiration / Rate, te = (double)(Period - Inspiration) / Rate;
            double flow, volume;
            if (phase < Inspiration)
            {
                flow = TidalVolume / 1000 * 60 * Math.PI / (2 * ti) * Math.Sin(Math.PI * t / ti);
                volume = TidalVolume / 2 * (1 - Math.Cos(Math.PI * t / ti));
            }
            else
            {
                flow = -TidalVolume / 1000 * 60 * Math.PI / (2 * te) * Math.Sin(Math.PI * (t - ti) / te);
                volume = TidalVolume / 2 * (1 + Math.Cos(Math.PI * (t - ti) / te));
            }
            double pressure = Peep + (Peak - Peep) * volume / TidalVolume + Resistance * flow;
            flowMax = Math.Max(flowMax, flow);
            flowMin = Math.Min(flowMin, flow);
            pressureMax = Math.Max(pressureMax, pressure);
            pressureSum += pressure;

            int flowRaw = (int)Math.Round(Math.Abs(flow) * 100), volumeRaw = (int)Math.Round(volume * 10);
            int pressureRaw = (int)Math.Round(Math.Abs(pressure) * 10);
            byte signs = (byte)((flow < 0 ? 64 : 0) | (pressure < 0 ? 16 : 0));
            byte[] packet = VTPlus.Packet('s', signs, (byte)(phase == 0 ? 64 : 0), Half(flowRaw), Half(volumeRaw), Half(210),
                                          Half(pressureRaw), Half((int)Math.Round(LowPressure * held * 10)),
                                          Half((int)Math.Round(HighPressure * held * 10)), Half((int)(Barometric * 10)), Half(counter));
            bool garbled = garble > 0 && ++signals % garble == 0;
            if (garbled) packet[packet.Length - 2]++;
            if (line.Write(packet) && trace)
                Console.WriteLine(string.Format(CultureInfo.InvariantCulture, "s {0} {1:0.00} {2:0.0} {3:0.0}{4}", counter,
                    (flow < 0 ? -1 : 1) * flowRaw / 100.0, volumeRaw / 10.0, (pressure < 0 ? -1 : 1) * pressureRaw / 10.0, garbled ? " garbled" : ""));
        }

        private byte[] Parameters()
        {
            int ti = Inspiration * 100 / Rate, te = (Period - Inspiration) * 100 / Rate, rate = 60 * Rate / Period;
            int[] values =
            {
                te, ti, (int)(TidalVolume * 10), (int)(TidalVolume * 10), te * 100 / ti, rate * 10, (int)TidalVolume * rate,
                (int)Math.Round(flowMax * 100), (int)Math.Round(-flowMin * 100), (int)Math.Round(pressureMax * 10), (int)(Peep * 10),
                (int)Math.Round(pressureSum / Period * 10), (int)Math.Round(pressureMax * 10), 0, 0, 210, AmbientCelsius() * 10, 0,
            };
            flowMax = flowMin = pressureMax = pressureSum = 0;
            return VTPlus.Packet('j', values.Select(v => (object)Half(v)).ToArray());
        }

        private static byte[] Half(int value) => new[] { (byte)(value >> 8), (byte)value };
    }
}
