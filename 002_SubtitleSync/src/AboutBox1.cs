/*
 * Shows the running assembly's name and version in a fixed dialog that its OK button closes.
 */
#region NameSpaces
using System.Reflection;
using System.Windows.Forms;
#endregion

namespace Subtitle.Sync
{
    public partial class AboutBox1 : Form
    {
        #region Constructors
        public AboutBox1()
        {
            InitializeComponent();
            // Title and both labels come from this one assembly name.
            AssemblyName assembly = Assembly.GetExecutingAssembly().GetName();
            this.Text = "About " + assembly.Name;
            lbl_product.Text = assembly.Name;
            lbl_version.Text = "Version " + assembly.Version.ToString();
        }
        #endregion
    }
}
