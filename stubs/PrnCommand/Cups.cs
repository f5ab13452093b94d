// Stand-in for the PrnCommand COM library (which needs COM and the Windows spooler), driving CUPS: the libcups calls.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace PrnCommand
{
    static class Cups
    {
        const string Lib = "libcups.so.2";
        // IPP operation codes
        public const int CancelJob = 0x08, HoldJob = 0x0C, ReleaseJob = 0x0D, PausePrinter = 0x10, ResumePrinter = 0x11;
        const int GetPrinterAttributes = 0x0B;
        // IPP tags
        const int TagOperation = 1, TagName = 0x42, TagKeyword = 0x44, TagUri = 0x45;
        // printer-state values
        public const int Idle = 3, Processing = 4, Stopped = 5;

        // cups_job_t
        [StructLayout(LayoutKind.Sequential)]
        public struct Job
        {
            public int Id;
            public IntPtr Dest, Title, User, Format;
            public int State, Size, Priority;
            public IntPtr CompletedTime, CreationTime, ProcessingTime;
        }

        [DllImport(Lib)] static extern int cupsGetJobs2(IntPtr http, out IntPtr jobs, string name, int myjobs, int whichjobs);
        [DllImport(Lib)] static extern void cupsFreeJobs(int num, IntPtr jobs);
        [DllImport(Lib)] static extern IntPtr cupsUser();
        [DllImport(Lib)] static extern IntPtr ippNewRequest(int op);
        [DllImport(Lib)] static extern IntPtr ippAddString(IntPtr ipp, int group, int tag, string name, string language, string value);
        [DllImport(Lib)] static extern IntPtr ippAddStrings(IntPtr ipp, int group, int tag, string name, int num, string language, string[] values);
        [DllImport(Lib)] static extern IntPtr cupsDoRequest(IntPtr http, IntPtr request, string resource);
        [DllImport(Lib)] static extern int cupsLastError();
        [DllImport(Lib)] static extern IntPtr ippFindAttribute(IntPtr ipp, string name, int tag);
        [DllImport(Lib)] static extern int ippGetInteger(IntPtr attr, int element);
        [DllImport(Lib)] static extern IntPtr ippGetString(IntPtr attr, int element, IntPtr language);
        [DllImport(Lib)] static extern void ippDelete(IntPtr ipp);

        // The queue's jobs that are not finished, in queue order
        public static List<PrinterJob> GetJobs(string queue)
        {
            var list = new List<PrinterJob>();
            int n = cupsGetJobs2(IntPtr.Zero, out IntPtr jobs, queue, 0, 0);
            for (int i = 0; i < n; i++)
                list.Add(new PrinterJob((Job)Marshal.PtrToStructure(jobs + i * Marshal.SizeOf(typeof(Job)), typeof(Job)), i + 1));
            if (n > 0)
                cupsFreeJobs(n, jobs);
            return list;
        }

        public static bool JobRequest(int op, int id)
        {
            IntPtr request = ippNewRequest(op);
            ippAddString(request, TagOperation, TagUri, "job-uri", null, "ipp://localhost/jobs/" + id);
            return Send(request, "/jobs/");
        }

        public static bool PrinterRequest(int op, string queue)
        {
            IntPtr request = ippNewRequest(op);
            ippAddString(request, TagOperation, TagUri, "printer-uri", null, "ipp://localhost/printers/" + queue);
            return Send(request, "/admin/");
        }

        static bool Send(IntPtr request, string resource)
        {
            ippAddString(request, TagOperation, TagName, "requesting-user-name", null, Str(cupsUser()));
            ippDelete(cupsDoRequest(IntPtr.Zero, request, resource));
            return cupsLastError() < 0x100;
        }

        // printer-state and device-uri of the queue; state 0 when CUPS does not know it
        public static int State(string queue, out string device)
        {
            IntPtr request = ippNewRequest(GetPrinterAttributes);
            ippAddString(request, TagOperation, TagUri, "printer-uri", null, "ipp://localhost/printers/" + queue);
            ippAddStrings(request, TagOperation, TagKeyword, "requested-attributes", 2, null, new[] { "printer-state", "device-uri" });
            IntPtr response = cupsDoRequest(IntPtr.Zero, request, "/");
            IntPtr state = ippFindAttribute(response, "printer-state", 0);
            IntPtr uri = ippFindAttribute(response, "device-uri", 0);
            int result = state == IntPtr.Zero ? 0 : ippGetInteger(state, 0);
            device = uri == IntPtr.Zero ? "" : Str(ippGetString(uri, 0, IntPtr.Zero));
            ippDelete(response);
            return result;
        }

        public static string Str(IntPtr s) => s == IntPtr.Zero ? "" : Marshal.PtrToStringAnsi(s);

        public static DateTime Time(IntPtr t) => DateTimeOffset.FromUnixTimeSeconds((long)t).LocalDateTime;
    }
}
