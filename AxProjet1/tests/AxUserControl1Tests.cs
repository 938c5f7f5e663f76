using System.Windows.Forms;
using AxProjet1;
using Xunit;

public class AxUserControl1Tests
{
    [Fact]
    public void EveryCallThrowsWhileNoControlIsHosted()
    {
        using (var thumbnail = new AxUserControl1())
        {
            string title = "x";
            var error = Assert.Throws<AxHost.InvalidActiveXStateException>(() => thumbnail.set_Title(ref title));
            Assert.Contains("set_Title", error.ToString());
            Assert.Throws<AxHost.InvalidActiveXStateException>(() => thumbnail.get_Title());
            Assert.Throws<AxHost.InvalidActiveXStateException>(() => thumbnail.ColoreIt());
        }
    }
}
