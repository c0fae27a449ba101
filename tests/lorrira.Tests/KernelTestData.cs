using System;
using System.IO;
using System.Windows.Forms;
using lorrira;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace lorrira.Tests
{
    /// <summary>
    /// Builds the small drawings the tests use, and answers the kernel's modal windows.
    /// </summary>
    internal static class KernelTestData
    {
        public static Entity Line(double x0, double y0, double x1, double y1, int layer = 1)
        {
            Entity e = new Line2D(new Point2D(x0, y0), new Point2D(x1, y1));
            e.SetLayer(layer);
            return e;
        }

        public static Entity Circle(double cx, double cy, double r, int layer = 1)
        {
            Entity e = new Circle2D(new Point2D(cx, cy), new Point2D(cx + r, cy));
            e.SetLayer(layer);
            return e;
        }

        public static DBase Add(DBase db, params Entity[] entities)
        {
            foreach (Entity e in entities)
            {
                Entity a = e;
                db.Add(ref a);
            }
            return db;
        }

        /// <summary>
        /// The 10 x 10 square from (0,0), its four sides given in a scrambled order and direction.
        /// </summary>
        public static EntList Square(int layer = 1)
        {
            EntList el = new EntList();
            el.Add(Line(10, 10, 10, 0, layer));
            el.Add(Line(0, 0, 10, 0, layer));
            el.Add(Line(0, 10, 0, 0, layer));
            el.Add(Line(10, 10, 0, 10, layer));
            return el;
        }

        /// <summary>
        /// A device window of 200 x 100 pixels showing the drawing's extent.
        /// </summary>
        public static void View(DBase db)
        {
            db.SetPipeline(new Point2D(0, 0), 200, 100);
            db.ZoomAll();
        }

        public static string TempFile(string name)
        {
            string dir = Path.Combine(Path.GetTempPath(), "lorrira.Tests", Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(dir);
            return Path.Combine(dir, name);
        }

        /// <summary>
        /// Runs the action while a timer answers each modal window that opens: answer gets the
        /// window and returns the result to close it with. Returns how many windows were answered.
        /// </summary>
        public static int Answering(Action action, Func<Form, DialogResult> answer)
        {
            int answered = 0;
            using (Timer timer = new Timer())
            {
                timer.Interval = 50;
                timer.Tick += (s, a) =>
                {
                    foreach (Form f in Application.OpenForms)
                    {
                        if (f.Visible && f.Modal)
                        {
                            f.DialogResult = answer(f);
                            answered++;
                            return;
                        }
                    }
                };
                timer.Start();
                // Under Mono a thread's first modal window can close at once on what its queue still holds;
                // the program opens its windows from a running message loop, so the queue is emptied first.
                Application.DoEvents();
                action();
                timer.Stop();
            }
            return answered;
        }
    }
}
