using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using ConnectionDesign;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// The splice window as Program creates it, shown; its controls and models are reached by name.
/// </summary>
static class Window
{
    static Form1 form;

    public static Form1 Open()
    {
        if (form == null)
        {
            form = new Form1();
            form.Show();
            Application.DoEvents();
        }
        return form;
    }

    public static T Get<T>(string name) =>
        (T)typeof(Form1).GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).GetValue(Open());

    public static void Click(string button)
    {
        Get<Button>(button).PerformClick();
        Application.DoEvents();
    }

    public static void Type(string box, string text)
    {
        Get<Control>(box).Text = text;
        Application.DoEvents();
    }

    /// <summary>
    /// Runs an action while a timer closes each message box or dialog it opens, as the user would;
    /// gives the number closed.
    /// </summary>
    public static int Dismissed(System.Action action)
    {
        int closed = 0;
        var closer = new Timer { Interval = 50 };
        closer.Tick += (s, e) =>
        {
            foreach (var dialog in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList())
            {
                dialog.Close();
                closed++;
            }
        };
        closer.Start();
        action();
        closer.Stop();
        return closed;
    }

    /// <summary>The preview panel, painted by its own Paint handler into a bitmap.</summary>
    public static Bitmap Preview()
    {
        var panel = Get<Panel>("DrawPanel");
        var bitmap = new Bitmap(panel.Width, panel.Height);
        panel.DrawToBitmap(bitmap, new Rectangle(0, 0, panel.Width, panel.Height));
        return bitmap;
    }
}
