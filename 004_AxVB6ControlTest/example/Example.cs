/*
 * Hosts AxUserControl1 on a form, shows the form and closes it, and prints what the control saw:
 * the event multicaster advised on its connection point with a cookie, then unadvised.
 */
using System;
using System.Windows.Forms;
using AxVB6ControlTest;
using VB6ControlTest;

class Example
{
	[STAThread]
	static void Main()
	{
		var form = new Form { Text = "AxUserControl1" };
		var host = new AxUserControl1();
		form.Controls.Add(host);
		form.Shown += (sender, e) =>
		{
			var control = (UserControl1)host.GetOcx();
			foreach (var sink in control.AdvisedSinks)
				Console.WriteLine("shown: {0} advised with cookie {1}", sink.Value.GetType().Name, sink.Key);
			form.Close();
		};
		Application.Run(form);
		Console.WriteLine("closed: {0} sink(s) advised", ((UserControl1)host.GetOcx()).AdvisedSinks.Count);
	}
}
