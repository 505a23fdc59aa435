/*
 * Event argument types: one carries an Exception for load events, the other an object handle for
 * unload events, and both values are fixed at construction.
 */
using System;
using DevExpress.Xpf.DemoBase.Helpers;

namespace DevExpress.Xpf.DemoBase.DemoBase
{
    public class LoadEventArgs : EventArgs
    {
        public LoadEventArgs(Exception exception)
        {
            Exception = exception;
        }

        public Exception Exception { get; private set; }
    }

    public class UnloadEventArgs : EventArgs
    {
        public UnloadEventArgs(object demoHandle)
        {
            DemoHandle = demoHandle;
        }

        public object DemoHandle { get; private set; }
    }
}
