// Stand-in for the WebEye webcam control (WebEye.Controls.WinForms.WebCameraControl), which needs DirectShow.
// It offers one camera; while capturing, the control and GetCurrentImage show a plain grey picture with the
// camera's name and the time of the shot. Only the members that the program calls are here.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace WebEye.Controls.WinForms.WebCameraControl
{
    public class WebCameraId
    {
        internal WebCameraId(string name) { Name = name; }
        public string Name { get; }
        public override string ToString() => Name;
    }

    public class WebCameraControl : UserControl
    {
        WebCameraId camera;

        public IEnumerable<WebCameraId> GetVideoCaptureDevices()
        {
            return new[] { new WebCameraId("Stand-in camera") };
        }

        public void StartCapture(WebCameraId camera)
        {
            this.camera = camera ?? throw new ArgumentNullException(nameof(camera));
            Invalidate();
        }

        public void StopCapture()
        {
            camera = null;
            Invalidate();
        }

        /// <summary>A new picture of the control's size (at least 1x1); capture must have been started.</summary>
        public Bitmap GetCurrentImage()
        {
            if (camera == null) throw new InvalidOperationException("The camera is not capturing.");
            var bmp = new Bitmap(Math.Max(Width, 1), Math.Max(Height, 1));
            using (var g = Graphics.FromImage(bmp)) Draw(g, bmp.Width, bmp.Height);
            return bmp;
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (camera != null) Draw(e.Graphics, Width, Height);
        }

        void Draw(Graphics g, int w, int h)
        {
            g.Clear(Color.Gray);
            g.DrawString(camera.Name + Environment.NewLine + DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"), Font, Brushes.White, new RectangleF(4, 4, w - 8, h - 8));
        }
    }
}
