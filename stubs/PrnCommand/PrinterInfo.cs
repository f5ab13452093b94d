// Stand-in for the PrnCommand COM library (which needs COM and the Windows spooler), driving CUPS: a printer is the CUPS queue named DeviceName.
using System.Drawing;
using System.Windows.Forms;

namespace PrnCommand
{
    public class CPrintersClass : CPrinters
    {
    }

    public class CPrinterInfoClass : CPrinterInfo
    {
        string name = "";

        public virtual string DeviceName
        {
            get => name;
            set => name = value ?? "";
        }

        public virtual CPrinterJobs Jobs => name == "" ? new CPrinterJobsClass() : new CPrinterJobsClass(name);

        public virtual string StatusText => Words(Cups.State(name, out _));

        // Stops the queue unless it is stopped already
        public virtual bool ControlPause()
        {
            if (name == "") return false;
            int state = Cups.State(name, out _);
            return state == Cups.Stopped || state != 0 && Cups.PrinterRequest(Cups.PausePrinter, name);
        }

        public virtual bool ControlResume()
        {
            if (name == "") return false;
            int state = Cups.State(name, out _);
            return state == Cups.Idle || state == Cups.Processing || state != 0 && Cups.PrinterRequest(Cups.ResumePrinter, name);
        }

        // Stands in for the driver's property sheet
        public virtual void ShowPropertiesDialog(int hWndParent = 0)
        {
            // This stub ignores hWndParent, so the dialog opens with no owner window, unlike the
            // library's sheet, which is given that window as its parent.
            string state = Words(Cups.State(name, out string device));
            using (var form = new Form { Text = name, FormBorderStyle = FormBorderStyle.FixedDialog, MaximizeBox = false, MinimizeBox = false,
                StartPosition = FormStartPosition.CenterScreen, ClientSize = new Size(320, 110) })
            {
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(235, 75) };
                form.Controls.Add(new Label { Text = "Name: " + name + "\nState: " + state + "\nDevice: " + device, Location = new Point(12, 12), Size = new Size(296, 55) });
                form.Controls.Add(ok);
                form.AcceptButton = ok;
                form.ShowDialog();
            }
        }

        // printer-state in the words of PrinterStatusCodes
        static string Words(int state)
        {
            switch (state)
            {
                case Cups.Idle: return "Ready";
                case Cups.Processing: return "Printing";
                case Cups.Stopped: return "Paused";
                default: return "NotAvailable";
            }
        }
    }
}
