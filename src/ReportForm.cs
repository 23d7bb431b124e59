using System.Windows.Forms;

namespace ConnectionDesign
{
    /// <summary>
    /// Lists the failed checks of a splice's report, one a line, under the connection's name.
    /// </summary>
    public partial class ReportForm : Form
    {
        public ReportForm(string title, string report)
        {
            InitializeComponent();
            Text = title;
            TitleLabel.Text = title;
            ChecksListBox.Items.AddRange(report.Split(new[] { '\n' }, System.StringSplitOptions.RemoveEmptyEntries));
        }
    }
}
