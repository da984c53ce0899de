/*
 * Tells the user that the program is up to date; closing the dialog, by OK or any other way,
 * starts ExePath, so the host program runs in either case.
 */
namespace qUpdate
{
    using System.Diagnostics;
    using System.Windows.Forms;

    public partial class NoUpdateDialog : Form
    {
        // Constructor

        public NoUpdateDialog()
        {
            InitializeComponent();
        }

        // Properties

        public string ExePath { get; set; }

        // Methods

        private void okButton_Click(object sender, System.EventArgs e)
        {
            Close();
        }

        private void NoUpdateDialog_FormClosed(object sender, FormClosedEventArgs e)
        {
            Process.Start(ExePath);
        }
    }
}
