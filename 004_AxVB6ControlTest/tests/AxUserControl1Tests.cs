/*
 * Checks that showing the form advises one AxUserControl1EventMulticaster on the control's
 * connection point.
 */
using System.Linq;
using System.Windows.Forms;
using AxVB6ControlTest;
using NUnit.Framework;
using VB6ControlTest;

[TestFixture]
public class AxUserControl1Tests
{
	[Test]
	public void MulticasterIsAdvisedWhileShownAndUnadvisedOnClose()
	{
		var form = new Form();
		var host = new AxUserControl1();
		form.Controls.Add(host);
		form.Show();
		var control = (UserControl1)host.GetOcx();
		Assert.IsInstanceOf<AxUserControl1EventMulticaster>(control.AdvisedSinks.Values.Single());

		// Closing the form destroys the handle, which runs DetachSink and leaves no sinks.
		form.Close();
		Assert.IsEmpty(control.AdvisedSinks);
	}
}
