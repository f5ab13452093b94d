// Stand-in for the PrnCommand COM library (which needs COM and the Windows spooler), driving CUPS: a queue's jobs.
using System;
using System.Collections;
using System.Collections.Generic;

namespace PrnCommand
{
    public class CPrinterJobsClass : CPrinterJobs
    {
        readonly string queue;
        List<PrinterJob> jobs;

        // A list of no printer: its controls act on the job id alone, which CUPS keeps unique
        public CPrinterJobsClass()
        {
        }

        internal CPrinterJobsClass(string queue)
        {
            this.queue = queue;
        }

        List<PrinterJob> Jobs => jobs ?? (jobs = queue == null ? new List<PrinterJob>() : Cups.GetJobs(queue));

        public virtual IEnumerator GetEnumerator() => Jobs.GetEnumerator();

        public virtual int Count => Jobs.Count;

        public virtual bool ControlCancel(int JobId) => Cups.JobRequest(Cups.CancelJob, JobId);

        public virtual bool ControlResume(int JobId) => Cups.JobRequest(Cups.ReleaseJob, JobId);

        public virtual bool ControlPause(int JobId) => Cups.JobRequest(Cups.HoldJob, JobId);
    }

    class PrinterJob : CPrinterJobInfo
    {
        // ipp_jstate_t
        const int Held = 4, Processing = 5, Stopped = 6;

        internal PrinterJob(Cups.Job job, int position)
        {
            JobId = job.Id;
            Document = Cups.Str(job.Title);
            UserName = Cups.Str(job.User);
            Size = job.Size * 1024;
            Priority = job.Priority;
            Submitted = Cups.Time(job.CreationTime);
            Position = position;
            IsPaused = job.State == Held;
            StatusText = job.State == Held ? "Paused" : job.State == Processing ? "Printing" : job.State == Stopped ? "Error" : "";
        }

        public int JobId { get; }
        public DateTime Submitted { get; }
        public bool IsPaused { get; }
        public string Document { get; }
        /// <summary>
        /// In this stub, MachineName, NotifyName and PrintProcessor always give an empty string,
        /// and PagesPrinted, SizeMax, StartTime, TotalPages and UntilTime always give zero. The
        /// library reads these from the spooler's job.
        /// </summary>
        public string MachineName => "";
        public string NotifyName => "";
        public int PagesPrinted => 0;
        public int Position { get; }
        public string PrintProcessor => "";
        public int Priority { get; }
        public int Size { get; }
        public int SizeMax => 0;
        public int StartTime => 0;
        public string StatusText { get; }
        public int TotalPages => 0;
        public int UntilTime => 0;
        public string UserName { get; }
    }
}
