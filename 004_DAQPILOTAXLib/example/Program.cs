using System;
using System.Linq;
using DAQPILOTAXLib;
using DAQPilotAX;

// Makes the engine's object, subscribes to its events through the DAQPilot interface, acquires one
// buffer on two analog input channels, then writes a value the card can't output.
static class Program
{
	static void Main()
	{
		DAQPilot engine = new DAQPilotObject();
		engine.DataArrival += (int NumberOfChannel, ref object ChNumList, ref object Data) =>
		{
			var channels = (int[])ChNumList;
			var samples = (double[])Data;
			for (int c = 0; c < NumberOfChannel; c++)
			{
				Console.WriteLine("ch {0}: {1}", channels[c], string.Join(" ", samples.Where((v, i) => i % NumberOfChannel == c).Select(v => v.ToString("0.000"))));
			}
		};
		engine.DAQPilotError += (code, text) => Console.WriteLine("DAQPilotError {0}: {1}", code, text);

		engine.CreateTask((int)SubTask.AnalogInput, 0, 0);
		engine.EnableSingleChannel(0);
		engine.EnableSingleChannel(1);
		engine.SetDProperty("NumberOfScans", 8);
		engine.Start();

		engine.CreateTask((int)SubTask.AnalogOutput, 0, 0);
		engine.EnableSingleChannel(0);
		engine.Write(12.5);
	}
}
