/*
 * Acts as a navigation hub: the home form passed to the constructor is kept and shown again when
 * this form closes, and each tile opens one detail form, hands it this form as its parent
 * reference, and hides this form. Navigation is therefore a chain of hidden forms, home to this
 * one to a detail form.
 */
using System;
using System.Windows.Forms;

namespace TweakUtils {
  public partial class frm_moreinfo : Form {
    private frm_home hoForm;

    public frm_moreinfo(frm_home hForm) {
      InitializeComponent();
      hoForm = hForm;
    }

    /// <summary>
    /// Adding this bit to the window class style greys out the title-bar close button, so the
    /// picture box is the intended way out.
    /// </summary>
    private const int CP_NOCLOSE_BUTTON = 0x200;
    protected override CreateParams CreateParams {
      get {
        CreateParams cp = base.CreateParams;
        cp.ClassStyle = cp.ClassStyle | CP_NOCLOSE_BUTTON;
        return cp;
      }
    }

    /// <summary>
    /// Runs on every close, including the Close() call from the picture box, so the hidden home
    /// form always becomes visible again.
    /// </summary>
    private void frm_moreinfo_FormClosing(object sender, FormClosingEventArgs e) {
      hoForm.Show();
    }

    private void frm_moreinfo_Load(object sender, EventArgs e) {
      // The saved user colour replaces the designer's background colour each time the form loads.
      BackColor = Properties.Settings.Default.BackColor;
    }

    private void pictureBox5_Click(object sender, EventArgs e) {
      Close();
    }

    /// <summary>
    /// Each tile handler follows this order: create the detail form with this as its reference,
    /// show it, then hide this form rather than close it, so it keeps its state for the way back.
    /// </summary>
    private void tile1_Click(object sender, EventArgs e) {
      var graphics = new frm_graphics(this);
      graphics.Show();
      Hide();
    }

    private void tile2_Click(object sender, EventArgs e) {
      var user= new frm_user(this);
      user.Show();
      Hide();
    }

    private void tile3_Click(object sender, EventArgs e) {
      var powerSupply = new frm_powersupply(this);
      powerSupply.Show();
      Hide();
    }

    private void tile12_Click(object sender, EventArgs e) {
      var usbControllers = new frm_usbctrl(this);
      usbControllers.Show();
      Hide();
    }

    private void tile4_Click(object sender, EventArgs e) {
      var drives = new frm_drives(this);
      drives.Show();
      Hide();
    }

    private void tile5_Click(object sender, EventArgs e) {
      var printer = new frm_printer(this);
      printer.Show();
      Hide();
    }

    private void tile6_Click(object sender, EventArgs e) {
      var baseboard= new frm_baseboard(this);
      baseboard.Show();
      Hide();
    }

    private void tile13_Click(object sender, EventArgs e) {
      var bios = new frm_bios(this);
      bios.Show();
      Hide();
    }

    private void tile10_Click(object sender, EventArgs e) {
      var boot = new frm_boot(this);
      boot.Show();
      Hide();
    }

    private void tile7_Click(object sender, EventArgs e) {
      var programs = new frm_programs(this);
      programs.Show();
      Hide();
    }

    private void tile9_Click(object sender, EventArgs e) {
      var sound = new frm_sound(this);
      sound.Show();
      Hide();
    }

    private void tile8_Click(object sender, EventArgs e) {
      var office = new frm_msoffice(this);
      office.Show();
      Hide();
    }
  }
}
