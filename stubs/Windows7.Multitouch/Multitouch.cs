// Stand-in for the Windows 7 Multitouch interop library (Windows7.Multitouch): the members 020
// (frmEBVoter, frmEBKiosk) calls. Touch gestures come from Windows 7 and later only; here there are
// none, so a gesture handler is made and kept on its control but raises no events.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Windows7.Multitouch
{
    public class GestureEventArgs : EventArgs
    {
        public GestureEventArgs(Point location, GestureEventArgs lastBeginEvent)
        {
            Location = location;
            LastBeginEvent = lastBeginEvent;
        }

        /// <summary>Where the gesture is now, in the control's client coordinates.</summary>
        public Point Location { get; private set; }

        /// <summary>The arguments of the event that began this gesture.</summary>
        public GestureEventArgs LastBeginEvent { get; private set; }
    }

    public class GestureHandler
    {
        internal GestureHandler(Control control)
        {
            Control = control;
        }

        internal Control Control { get; private set; }

        public event EventHandler<GestureEventArgs> PanBegin;
        public event EventHandler<GestureEventArgs> Pan;
        public event EventHandler<GestureEventArgs> PanEnd;
    }
}

namespace Windows7.Multitouch.WinForms
{
    public static class Factory
    {
        /// <summary>A gesture handler for the control.</summary>
        public static T CreateHandler<T>(Control control) where T : GestureHandler
        {
            if (control == null) throw new ArgumentNullException("control");
            if (typeof(T) != typeof(GestureHandler)) throw new NotSupportedException("Only GestureHandler is made: " + typeof(T).FullName);
            return (T)new GestureHandler(control);
        }
    }
}
