// Stand-in for the engine's COM object and the data-acquisition card it drives. There is neither
// COM nor a card here: this class implements DAQPILOTAXLib.DAQPilot itself, computes the data a card
// would acquire, prints on the console what the card would output, and raises the engine's events
// the way a COM object does, by calling each sink that 004's event provider advised.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using DAQPILOTAXLib;

namespace DAQPilotAX
{
	/// <summary>
	/// The sub-task ids that CreateTask takes.
	/// </summary>
	public enum SubTask { AnalogInput, AnalogOutput, DigitalInput, DigitalOutput, Counter, TimerInterrupt }

	/// <summary>
	/// The named properties of a task, as SetDProperty, GetDProperty and the property page see them.
	/// </summary>
	public class DAQTask
	{
		internal readonly List<int> channels = new List<int>();

		[ReadOnly(true)]
		public SubTask SubTask { get; internal set; }

		public string Channels
		{
			get { return string.Join(",", channels); }
			set
			{
				channels.Clear();
				channels.AddRange(value.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries).Select(c => int.Parse(c, CultureInfo.InvariantCulture)));
			}
		}

		[Browsable(false)]
		public int[] EnabledChNumList { get { return channels.ToArray(); } }

		/// <summary>Scans per channel of a buffer; 0 for a task that writes single values.</summary>
		public int NumberOfScans { get; set; }

		/// <summary>Milliseconds between two buffers or two timer interrupts.</summary>
		public int Interval { get; set; } = 100;

		public bool Continuous { get; set; }

		/// <summary>Bits of a digital port.</summary>
		public int DataWidth { get; set; } = 16;

		public bool UnsignedToSigned { get; set; }
	}

	public class DAQPilotObject : DAQPilot, IConnectionPointContainer, IConnectionPoint
	{
		public const int ErrorNoChannel = -1, ErrorOutOfRange = -2, ErrorNoProperty = -3;
		const double AnalogLimit = 10, CounterPulsesPerSecond = 1000;

		readonly _IDAQPilotEngineEvents_Event provider;
		readonly SortedDictionary<int, _IDAQPilotEngineEvents> sinks = new SortedDictionary<int, _IDAQPilotEngineEvents>();
		readonly Timer timer = new Timer();
		readonly Stopwatch counter = new Stopwatch();
		int lastCookie;
		DAQTask task;
		bool changed;
		Array buffer;
		int blocks;

		public DAQPilotObject()
		{
			// As the runtime does for a COM object: the provider named by the event interface, with
			// this object as its connection point container.
			var events = (ComEventInterfaceAttribute)typeof(_IDAQPilotEngineEvents_Event).GetCustomAttributes(typeof(ComEventInterfaceAttribute), false)[0];
			provider = (_IDAQPilotEngineEvents_Event)Activator.CreateInstance(events.EventProvider, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, new object[] { this }, null);
			timer.Tick += delegate
			{
				if (task.SubTask == SubTask.TimerInterrupt)
				{
					foreach (var sink in sinks.Values.ToArray()) sink.TimerInterrupt();
				}
				else
				{
					RaiseData();
				}
			};
		}

		bool IsOutput { get { return task.SubTask == SubTask.AnalogOutput || task.SubTask == SubTask.DigitalOutput; } }

		bool IsAnalog { get { return task.SubTask == SubTask.AnalogOutput || task.SubTask == SubTask.AnalogInput; } }

		public bool CreateTask(int nSubTaskID, int eDeviceID, int nDaskIndex)
		{
			Stop();
			task = new DAQTask { SubTask = (SubTask)nSubTaskID };
			buffer = null;
			blocks = 0;
			changed = true;
			return true;
		}

		public bool LoadTask(string lpszTaskName) { return false; }

		public void EndTask() { Stop(); task = null; }

		public int EnableSingleChannel(int nChannelNum)
		{
			task.channels.Add(nChannelNum);
			changed = true;
			return 0;
		}

		public int SetDProperty(string PropertyName, object vValue)
		{
			PropertyInfo property = typeof(DAQTask).GetProperty(PropertyName);
			if (property == null || property.GetSetMethod() == null)
			{
				return Error(ErrorNoProperty, "The task has no property " + PropertyName + " to set.");
			}
			property.SetValue(task, Convert.ChangeType(vValue, property.PropertyType, CultureInfo.InvariantCulture));
			changed = true;
			return 0;
		}

		public object GetDProperty(string PropertyName)
		{
			PropertyInfo property = typeof(DAQTask).GetProperty(PropertyName);
			return property == null ? null : property.GetValue(task);
		}

		public int SetChannelProperty(int ChannelNum, string ChannelProperty, object Value) { return ErrorNoProperty; }

		public object GetChannelProperty(int ChannelNum, string ChannelProperty) { return null; }

		/// <summary>
		/// An output task with a buffer asks for its data through UpdateData; an input task only
		/// gets ready.
		/// </summary>
		public int Config()
		{
			changed = false;
			if (IsOutput && task.NumberOfScans > 0)
			{
				RaiseData();
			}
			return 0;
		}

		public int Start()
		{
			if (task.channels.Count == 0)
			{
				return Error(ErrorNoChannel, "No channel is enabled in the task.");
			}
			if (changed)
			{
				Config();
			}
			counter.Restart();
			if (task.Continuous || task.SubTask == SubTask.TimerInterrupt)
			{
				timer.Interval = task.Interval;
				timer.Start();
			}
			else if (task.SubTask == SubTask.AnalogInput || task.SubTask == SubTask.DigitalInput)
			{
				RaiseData();
			}
			else if (buffer != null)
			{
				// A single-shot generation outputs the buffer that UpdateData filled.
				Write(buffer);
			}
			return 0;
		}

		public int Stop()
		{
			timer.Stop();
			counter.Stop();
			return 0;
		}

		/// <summary>
		/// The count of a counter task since Start.
		/// </summary>
		public object Read()
		{
			return task.SubTask == SubTask.Counter ? (object)(uint)(counter.Elapsed.TotalSeconds * CounterPulsesPerSecond) : null;
		}

		/// <summary>
		/// One value goes to the first channel, a buffer to all channels; what the card can't
		/// output is refused whole.
		/// </summary>
		public int Write(object vData)
		{
			double[] values = (vData as Array ?? new[] { vData }).Cast<object>().Select(v => Convert.ToDouble(v, CultureInfo.InvariantCulture)).ToArray();
			double max = IsAnalog ? AnalogLimit : Math.Pow(2, task.DataWidth) - 1, min = IsAnalog ? -AnalogLimit : 0;
			if (values.Any(v => v < min || v > max))
			{
				return Error(ErrorOutOfRange, string.Format(CultureInfo.InvariantCulture, "The card can only output values from {0} to {1}.", min, max));
			}
			string kind = IsAnalog ? "AO" : "DO", channel = IsAnalog ? "ch" : "port";
			if (vData is Array)
			{
				buffer = (Array)vData;
				Console.WriteLine(string.Format(CultureInfo.InvariantCulture, "{0} {1} samples on {2} {3}: {4:0.###} .. {5:0.###}",
					kind, values.Length / task.channels.Count, channel, task.Channels, values.Min(), values.Max()));
			}
			else
			{
				Console.WriteLine(string.Format(CultureInfo.InvariantCulture, "{0} {1}{2} = {3}", kind, channel, task.channels[0], values[0]));
			}
			return 0;
		}

		public bool ShowInstantTestPanel(bool IsModalDialog, string Caption) { ShowPropertyPage(); return true; }

		public void ShowPropertyPage()
		{
			using (var page = new Form { Text = "DAQPilot task", Width = 320, Height = 360 })
			{
				var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Dock = DockStyle.Bottom };
				page.Controls.Add(new PropertyGrid { Name = "Task", SelectedObject = task, Dock = DockStyle.Fill });
				page.Controls.Add(ok);
				page.AcceptButton = ok;
				page.ShowDialog();
			}
			changed = true;
		}

		/// <summary>
		/// A new buffer, scans x channels long and interleaved by channel, goes to UpdateData for an
		/// output task, or is filled with what the card reads and goes to DataArrival.
		/// </summary>
		void RaiseData()
		{
			int channels = task.channels.Count, length = task.NumberOfScans * channels;
			bool signed = !IsOutput && task.UnsignedToSigned;
			Array data = IsAnalog ? new double[length]
				: task.DataWidth <= 16 ? (signed ? (Array)new short[length] : new ushort[length])
				: (signed ? (Array)new int[length] : new uint[length]);
			if (!IsOutput)
			{
				long range = 1L << task.DataWidth;
				for (int i = 0; i < length; i++)
				{
					int scan = i / channels, channel = i % channels;
					if (IsAnalog)
					{
						// A sine on each channel, each one shifted, moving on with each buffer.
						data.SetValue(5 * Math.Sin(2 * Math.PI * scan / task.NumberOfScans + (channel + blocks) * Math.PI / 4), i);
					}
					else
					{
						long pattern = scan * 4097L % range;
						if (signed && pattern >= range / 2)
						{
							pattern -= range;
						}
						data.SetValue(Convert.ChangeType(pattern, data.GetType().GetElementType(), CultureInfo.InvariantCulture), i);
					}
				}
				blocks++;
			}
			object channelList = task.EnabledChNumList, samples = data;
			foreach (var sink in sinks.Values.ToArray())
			{
				if (IsOutput)
				{
					sink.UpdateData(channels, ref channelList, ref samples);
				}
				else
				{
					sink.DataArrival(channels, ref channelList, ref samples);
				}
			}
		}

		int Error(int code, string text)
		{
			foreach (var sink in sinks.Values.ToArray()) sink.DAQPilotError(code, text);
			return code;
		}

		public event _IDAQPilotEngineEvents_DAQPilotErrorEventHandler DAQPilotError { add { provider.DAQPilotError += value; } remove { provider.DAQPilotError -= value; } }

		public event _IDAQPilotEngineEvents_DataArrivalEventHandler DataArrival { add { provider.DataArrival += value; } remove { provider.DataArrival -= value; } }

		public event _IDAQPilotEngineEvents_UpdateDataEventHandler UpdateData { add { provider.UpdateData += value; } remove { provider.UpdateData -= value; } }

		public event _IDAQPilotEngineEvents_SendCompleteEventHandler SendComplete { add { provider.SendComplete += value; } remove { provider.SendComplete -= value; } }

		public event _IDAQPilotEngineEvents_TimerInterruptEventHandler TimerInterrupt { add { provider.TimerInterrupt += value; } remove { provider.TimerInterrupt -= value; } }

		public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }

		public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { ppCP = riid == typeof(_IDAQPilotEngineEvents).GUID ? this : null; }

		public void GetConnectionInterface(out Guid pIID) { pIID = typeof(_IDAQPilotEngineEvents).GUID; }

		public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { ppCPC = this; }

		public void Advise(object pUnkSink, out int pdwCookie)
		{
			pdwCookie = ++lastCookie;
			sinks.Add(pdwCookie, (_IDAQPilotEngineEvents)pUnkSink);
		}

		public void Unadvise(int dwCookie) { sinks.Remove(dwCookie); }

		public void EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
	}
}
