/*
 * Handlers are subscribed on the DAQPilot interface, and each test calls Start on an analog input
 * task to make the engine raise events, which the handlers record in heard. Start with no enabled
 * channel raises DAQPilotError, and Start with channels raises DataArrival once.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.InteropServices;
using DAQPILOTAXLib;
using DAQPilotAX;
using Xunit;

// The engine's events through the DAQPilot interface: each subscription goes through 004's
// provider and sink helper to the stand-in's connection point.
public class EventTests
{
	/// <summary>
	/// xUnit creates a new instance for each test, so every test starts with its own engine and an
	/// empty list.
	/// </summary>
	readonly DAQPilot engine = new DAQPilotObject();
	readonly List<string> heard = new List<string>();

	void Error(int code, string text) { heard.Add("error"); }

	void Other(int code, string text) { heard.Add("other"); }

	void Data(int n, ref object channels, ref object data) { heard.Add("data"); }

	/// <summary>
	/// With no channels, the later Start fails with DAQPilotError, because the engine checks for
	/// channels first.
	/// </summary>
	void AnalogInput(params int[] channels)
	{
		engine.CreateTask((int)SubTask.AnalogInput, 0, 0);
		foreach (int channel in channels) engine.EnableSingleChannel(channel);
		engine.SetDProperty("NumberOfScans", 3);
	}

	[Fact]
	public void DataArrivesForEachEnabledChannel()
	{
		int count = 0;
		object list = null, samples = null;
		engine.DataArrival += (int n, ref object channels, ref object data) => { count = n; list = channels; samples = data; };
		AnalogInput(0, 2);
		engine.Start();
		Assert.Equal(2, count);
		Assert.Equal(new[] { 0, 2 }, list);
		// Three scans on two channels give 3 × 2 = 6 samples, interleaved by channel.
		Assert.Equal(6, ((double[])samples).Length);
	}

	[Fact]
	public void EachEventReachesOnlyTheHandlersOfItsKind()
	{
		engine.DAQPilotError += Error;
		engine.DataArrival += Data;
		engine.UpdateData += (int n, ref object channels, ref object data) => heard.Add("update");
		engine.TimerInterrupt += () => heard.Add("interrupt");
		AnalogInput();
		engine.Start();
		// The task is analog input, so UpdateData and TimerInterrupt never fire; only the missing
		// channel is reported.
		Assert.Equal(new[] { "error" }, heard);
		AnalogInput(0);
		engine.Start();
		Assert.Equal(new[] { "error", "data" }, heard);
	}

	[Fact]
	public void RemovingOneOfTwoHandlersStopsOnlyThatOne()
	{
		engine.DAQPilotError += Error;
		engine.DAQPilotError += Other;
		engine.DAQPilotError -= Error;
		AnalogInput();
		engine.Start();
		Assert.Equal(new[] { "other" }, heard);
	}

	[Fact]
	public void RemovingAHandlerNeverAddedChangesNothing()
	{
		engine.DAQPilotError -= Error;
		engine.DAQPilotError += Error;
		engine.DAQPilotError -= Other;
		engine.DataArrival -= Data;
		AnalogInput();
		engine.Start();
		Assert.Equal(new[] { "error" }, heard);
	}

	[Fact]
	public void AHandlerAddedTwiceNeedsTwoRemoves()
	{
		engine.DataArrival += Data;
		engine.DAQPilotError += Error;
		engine.DAQPilotError += Error;
		AnalogInput();
		engine.Start();
		// The first Start gave two errors, one for each subscription. After this remove, the
		// second Start adds one more, and after the next remove the third adds none.
		engine.DAQPilotError -= Error;
		engine.Start();
		engine.DAQPilotError -= Error;
		engine.Start();
		Assert.Equal(new[] { "error", "error", "error" }, heard);
	}

	[Fact]
	public void DisposingAProviderUnadvisesItsHandlersOnly()
	{
		var events = (ComEventInterfaceAttribute)typeof(_IDAQPilotEngineEvents_Event).GetCustomAttributes(typeof(ComEventInterfaceAttribute), false)[0];
		// This second provider advises its own sink on the same engine, so disposing it leaves
		// Other, which goes through the engine's own provider.
		var provider = (_IDAQPilotEngineEvents_Event)Activator.CreateInstance(events.EventProvider, BindingFlags.Instance | BindingFlags.Public, null, new object[] { engine }, null);
		provider.DAQPilotError += Error;
		engine.DAQPilotError += Other;
		((IDisposable)provider).Dispose();
		AnalogInput();
		engine.Start();
		Assert.Equal(new[] { "other" }, heard);
	}
}
