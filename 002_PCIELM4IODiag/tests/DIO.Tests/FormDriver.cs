using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

namespace DIO.Tests
{
	/// <summary>
	/// Drives a shown form as a user does: finds its controls by name, clicks them, and reads and
	/// closes the message boxes that its handlers show.
	/// </summary>
	static class FormDriver
	{
		public static T Find<T>(Form form, string name) where T : Control
		{
			return (T)form.Controls.Find(name, true)[0];
		}

		/// <summary>Runs the action and returns the text of each message box it showed, closed.</summary>
		public static List<string> Messages(Action action)
		{
			var texts = new List<string>();
			using (var timer = new Timer { Interval = 50 })
			{
				timer.Tick += delegate
				{
					foreach (var box in Application.OpenForms.Cast<Form>().ToList())
					{
						var text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
						if (text != null)
						{
							texts.Add((string)text.GetValue(box));
							box.Close();
						}
					}
				};
				timer.Start();
				action();
			}
			return texts;
		}

		/// <summary>Clicks the form's button and returns the message boxes it showed.</summary>
		public static List<string> Click(Form form, string button)
		{
			return Messages(() => Find<Button>(form, button).PerformClick());
		}

		/// <summary>Clicks a check box as a user does: it toggles and fires its Click handlers.</summary>
		public static void UserClick(CheckBox box)
		{
			typeof(CheckBox).GetMethod("OnClick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(box, new object[] { EventArgs.Empty });
		}

		/// <summary>Lets the form's timers run for the given time.</summary>
		public static void Wait(int milliseconds)
		{
			var until = DateTime.Now.AddMilliseconds(milliseconds);
			while (DateTime.Now < until)
			{
				Application.DoEvents();
				System.Threading.Thread.Sleep(10);
			}
		}
	}
}
