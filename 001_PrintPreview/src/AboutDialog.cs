/*
 * Builds a fixed-size About dialog in code, with a picture, two labels, a link and an OK button
 * placed at absolute positions inside a 360 by 220 client area. Callers fill it through the Set
 * methods, which only set text or the picture, so they can be called in any order before the
 * dialog is shown.
 */
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

/// <summary>
/// What the About dialog shows beside its text: Full shows the program's icon.
/// </summary>
public enum AboutIcon
{
    Full
}

/// <summary>
/// The About dialog: the tool's name, the program's icon, the information text and a link to the
/// web site.
/// </summary>
public class AboutDialog : Form
{
    private readonly PictureBox picture = new PictureBox();
    private readonly Label nameLabel = new Label();
    private readonly Label informationLabel = new Label();
    private readonly LinkLabel webSiteLink = new LinkLabel();

    public AboutDialog()
    {
        Button okButton = new Button();
        okButton.Text = "OK";
        // With this result set, clicking OK closes the dialog when it is shown modally.
        okButton.DialogResult = DialogResult.OK;
        picture.SetBounds(12, 12, 32, 32);
        nameLabel.SetBounds(56, 12, 290, 20);
        informationLabel.SetBounds(56, 40, 290, 110);
        webSiteLink.SetBounds(56, 155, 290, 20);
        okButton.SetBounds(270, 185, 75, 25);
        webSiteLink.LinkClicked += delegate
        {
            try
            {
                // The link's own text is the target, so SetWebSiteFrom sets both what is shown and
                // what opens.
                Process.Start(webSiteLink.Text);
            }
            catch
            {
            }
        };
        this.Controls.AddRange(new Control[] { picture, nameLabel, informationLabel, webSiteLink, okButton });
        this.AcceptButton = okButton;
        this.FormBorderStyle = FormBorderStyle.FixedDialog;
        this.MaximizeBox = false;
        this.MinimizeBox = false;
        this.StartPosition = FormStartPosition.CenterParent;
        this.ClientSize = new Size(360, 220);
    }

    public void SetToolsNameFrom(string toolsName)
    {
        // The tool's name is used for both the window title and the name label.
        this.Text = toolsName;
        nameLabel.Text = toolsName;
    }

    public void SetVersionInformationFrom(AboutIcon icon)
    {
        if (icon == AboutIcon.Full)
        {
            // Takes the icon from MainForm's resources; any other AboutIcon value leaves the
            // picture empty.
            picture.Image = ((Icon)new ComponentResourceManager(typeof(MainForm)).GetObject("$this.Icon")).ToBitmap();
        }
    }

    public void SetInformationFrom(string information)
    {
        informationLabel.Text = information;
    }

    public void SetWebSiteFrom(string url)
    {
        webSiteLink.Text = url;
    }
}
