// Stand-in for the Windows Media Player control (AxWMPLib.AxWindowsMediaPlayer and WMPLib.IWMPSettings).
// It is a plain Control, not an AxHost (Mono's AxHost fails when shown), and plays nothing: it shows the
// file that it was given and whether it loops. Only the members that Frm_DisplayADV uses are here.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace WMPLib
{
    public interface IWMPSettings
    {
        void setMode(string bstrMode, bool varfMode);
    }
}

namespace AxWMPLib
{
    public class AxWindowsMediaPlayer : Control, ISupportInitialize
    {
        class Settings : WMPLib.IWMPSettings
        {
            readonly AxWindowsMediaPlayer owner;
            public Settings(AxWindowsMediaPlayer owner) { this.owner = owner; }
            public void setMode(string bstrMode, bool varfMode)
            {
                if (string.Equals(bstrMode, "loop", System.StringComparison.OrdinalIgnoreCase)) { owner.loop = varfMode; owner.Invalidate(); }
            }
        }

        string url = "";
        bool loop;

        public AxWindowsMediaPlayer()
        {
            settings = new Settings(this);
            BackColor = Color.Black;
            ForeColor = Color.White;
        }

        /// <summary>Kept for the designer; a plain control has no OLE state.</summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public AxHost.State OcxState { get; set; }

        public WMPLib.IWMPSettings settings { get; }
        public string uiMode { get; set; } = "full";
        public bool stretchToFit { get; set; }

        public string URL
        {
            get => url;
            set { url = value ?? ""; Invalidate(); }
        }

        public void BeginInit() { }
        public void EndInit() { }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (url.Length > 0)
                TextRenderer.DrawText(e.Graphics, url + (loop ? " (loop)" : ""), Font, ClientRectangle, ForeColor,
                    TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
        }
    }
}
