// Stand-in for the Flash player control (AxShockwaveFlashObjects.AxShockwaveFlash), a renderer
// that is not rebuilt here: it holds the Movie address and, on Play, shows the address it plays.
using System.Drawing;
using System.Windows.Forms;

namespace AxShockwaveFlashObjects
{
    public class AxShockwaveFlash : Label
    {
        public AxShockwaveFlash()
        {
            TextAlign = ContentAlignment.MiddleCenter;
        }

        public string Movie { get; set; }

        public void Play()
        {
            Text = "Playing " + Movie;
        }
    }
}
