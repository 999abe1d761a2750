// Stands in for AForge.Video and AForge.Video.DirectShow: lists one test camera that delivers test-pattern frames through NewFrame.
using System;
using System.Collections;
using System.Drawing;
using System.Threading;

namespace AForge.Video
{
    public class NewFrameEventArgs : EventArgs
    {
        public NewFrameEventArgs(Bitmap frame) { Frame = frame; }
        /// <summary>Valid only while the event runs; the source disposes it afterwards.</summary>
        public Bitmap Frame { get; }
    }

    public delegate void NewFrameEventHandler(object sender, NewFrameEventArgs eventArgs);
}

namespace AForge.Video.DirectShow
{
    public static class FilterCategory
    {
        public static readonly Guid VideoInputDevice = new Guid("860BB310-5D01-11D0-BD3B-00A0C911CE86");
    }

    public class FilterInfo
    {
        public FilterInfo(string name, string monikerString) { Name = name; MonikerString = monikerString; }
        public string Name { get; }
        public string MonikerString { get; }
    }

    /// <summary>The devices of a category: one test camera for video input, none for others.</summary>
    public class FilterInfoCollection : ReadOnlyCollectionBase
    {
        internal const string TestCameraMoniker = "@device:test\\camera0";

        public FilterInfoCollection(Guid category)
        {
            if (category == FilterCategory.VideoInputDevice) InnerList.Add(new FilterInfo("Test camera", TestCameraMoniker));
        }

        public FilterInfo this[int index] => (FilterInfo)InnerList[index];
    }

    /// <summary>Delivers 640x480 frames (colour bars, a moving bar and the time) about 15 times a second from its own thread.</summary>
    public class VideoCaptureDevice
    {
        private readonly string moniker;
        private Thread thread;
        private volatile bool stop;

        public VideoCaptureDevice(string deviceMoniker) { moniker = deviceMoniker; }

        public event NewFrameEventHandler NewFrame;

        public bool IsRunning => thread != null && thread.IsAlive;

        public void Start()
        {
            if (IsRunning) return;
            if (moniker != FilterInfoCollection.TestCameraMoniker) throw new ArgumentException("No such video device: " + moniker);
            stop = false;
            thread = new Thread(Run) { IsBackground = true, Name = "Test camera" };
            thread.Start();
        }

        public void SignalToStop() { stop = true; }

        public void WaitForStop()
        {
            if (thread == null) return;
            // This stub's WaitForStop sets the stop flag itself, so it ends the capture thread
            // even without SignalToStop. AForge's WaitForStop only joins the thread and relies on
            // SignalToStop having been called first.
            stop = true;
            thread.Join();
            thread = null;
        }

        private void Run()
        {
            Color[] bars = { Color.White, Color.Yellow, Color.Cyan, Color.Lime, Color.Magenta, Color.Red, Color.Blue, Color.Black };
            int n = 0;
            using (var font = new Font(FontFamily.GenericSansSerif, 28f, FontStyle.Bold, GraphicsUnit.Pixel))
                while (!stop)
                {
                    using (var frame = new Bitmap(640, 480))
                    {
                        using (var g = Graphics.FromImage(frame))
                        {
                            for (int i = 0; i < bars.Length; i++)
                                using (var b = new SolidBrush(bars[i])) g.FillRectangle(b, i * 80, 0, 80, 360);
                            g.FillRectangle(Brushes.DimGray, 0, 360, 640, 120);
                            g.FillRectangle(Brushes.Orange, (n * 8) % 640, 360, 40, 120);
                            g.DrawString("Test camera  " + DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss.f"), font, Brushes.White, 20, 400);
                        }
                        NewFrame?.Invoke(this, new NewFrameEventArgs(frame));
                    }
                    n++;
                    Thread.Sleep(66);
                }
        }
    }
}
