// Stands in for AllaNia.ADVPlayer.AdvPlayer, a Windows Forms control that plays Flash (.swf) files.
// There is no Flash player to host, so Play reports that and Stop does nothing.
using System;
using System.Windows.Forms;

namespace AllaNia.ADVPlayer
{
    public class AdvPlayer : Control
    {
        public void Play(string file)
        {
            throw new NotSupportedException("Flash içerik oynatılamıyor: " + file);
        }

        public void Stop()
        {
        }
    }
}
