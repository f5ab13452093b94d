// Stand-in for the PrnCommand COM library (which needs COM and the Windows spooler), driving CUPS: its interfaces.
using System;
using System.Collections;

namespace PrnCommand
{
    public interface _CPrinterInfo
    {
        string DeviceName { get; set; }
        CPrinterJobs Jobs { get; }
        string StatusText { get; }
        bool ControlPause();
        bool ControlResume();
        void ShowPropertiesDialog(int hWndParent = 0);
    }

    public interface CPrinterInfo : _CPrinterInfo
    {
    }

    public interface _CPrinterJobs : IEnumerable
    {
        new IEnumerator GetEnumerator();
        int Count { get; }
        bool ControlCancel(int JobId);
        bool ControlResume(int JobId);
        bool ControlPause(int JobId);
    }

    public interface CPrinterJobs : _CPrinterJobs
    {
    }

    public interface CPrinters
    {
    }

    public interface CPrinterJobInfo
    {
        int JobId { get; }
        DateTime Submitted { get; }
        bool IsPaused { get; }
        string Document { get; }
        string MachineName { get; }
        string NotifyName { get; }
        int PagesPrinted { get; }
        int Position { get; }
        string PrintProcessor { get; }
        int Priority { get; }
        int Size { get; }
        int SizeMax { get; }
        int StartTime { get; }
        string StatusText { get; }
        int TotalPages { get; }
        int UntilTime { get; }
        string UserName { get; }
    }
}
