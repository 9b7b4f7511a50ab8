// Stand-in for SQL Server replication's distribution control (SQLDISTXLib), which cannot be had
// here. Each method records its call with the arguments it received. Run raises
// _SQLDistributionEvents.Status to every advised sink with a message and a rising percent, and
// stops early when a sink answers CANCEL. A snapshot is required until a Run has completed since
// Initialize or ReinitializeSubscription.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using SQLDISTXLib;

namespace ComStandIn
{
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class DistributionStandIn : ConnectionPointContainer, ISQLDistribution
    {
        public static readonly Guid ClassId = new Guid("99A65736-5E89-4FE0-B083-69E57025A6BC");

        readonly ConnectionPoint status;
        bool runCompleted;

        public DistributionStandIn()
        {
            status = AddConnectionPoint(new Guid("B372E863-8293-4950-99C2-D9C877895244"));
        }

        public List<string> Calls { get; } = new List<string>();

        public ConnectionPoint StatusPoint => status;

        public void Initialize()
        {
            Calls.Add("Initialize()");
            runCompleted = false;
        }

        public void AddSubscription(DBADDOPTION option, SUBSCRIPTION_HOST host)
        {
            Calls.Add("AddSubscription(" + option + ", " + host + ")");
        }

        public void DropSubscription(DBDROPOPTION option)
        {
            Calls.Add("DropSubscription(" + option + ")");
        }

        // _SQLDistributionEvents.Status has dispid 1.
        public void Run()
        {
            Calls.Add("Run()");
            for (int percent = 0; percent <= 100; percent += 25)
            {
                foreach (object answer in status.Raise(1, "Distributing: " + percent + "% done", percent))
                {
                    if ((STATUS_RETURN_CODE)answer == STATUS_RETURN_CODE.CANCEL)
                    {
                        Calls.Add("Run cancelled at " + percent + "%");
                        return;
                    }
                }
            }
            runCompleted = true;
        }

        public void Terminate()
        {
            Calls.Add("Terminate()");
        }

        public void ReinitializeSubscription()
        {
            Calls.Add("ReinitializeSubscription()");
            runCompleted = false;
        }

        public void CopySubscription(string fileName, FILECREATE_OPTION option)
        {
            Calls.Add("CopySubscription(" + fileName + ", " + option + ")");
        }

        public void SetFailoverMode(REPL_FAILOVER_MODE mode)
        {
            Calls.Add("SetFailoverMode(" + mode + ")");
        }

        public bool IsSnapshotRequired()
        {
            Calls.Add("IsSnapshotRequired()");
            return !runCompleted;
        }
    }
}
