using System;
using System.Collections.Generic;
using System.Threading;
using System.Threading.Tasks;
using Autodesk.Revit.UI;

namespace RevitInteractionLibrary
{
    /// <summary>
    /// The executors' work queue. The Revit API may be called only on Revit's API thread, so the
    /// host creates the queue there (in its command or OnStartup). A request made on that thread
    /// runs at once; one made on another thread (a modeless window, a task) waits here and raises
    /// the queue's ExternalEvent, and Revit runs the waiting requests on its API thread. Until a
    /// host creates a queue, every request runs at once on the calling thread.
    /// </summary>
    public sealed class WorkQueue : IExternalEventHandler, IDisposable
    {
        private static WorkQueue s_current;
        private readonly int m_apiThreadId = Thread.CurrentThread.ManagedThreadId;
        private readonly List<Action<bool>> m_waiting = new List<Action<bool>>();
        private readonly ExternalEvent m_event;

        public WorkQueue()
        {
            m_event = ExternalEvent.Create(this);
            s_current = this;
        }

        internal static Task<TResult> Run<TResult>(Func<TResult> request)
        {
            var queue = s_current;
            if (queue == null || queue.m_apiThreadId == Thread.CurrentThread.ManagedThreadId)
            {
                return Task.FromResult(request());
            }

            var task = new TaskCompletionSource<TResult>(TaskCreationOptions.RunContinuationsAsynchronously);
            lock (queue.m_waiting)
            {
                queue.m_waiting.Add(cancel =>
                {
                    if (cancel) task.SetCanceled();
                    else try { task.SetResult(request()); } catch (Exception e) { task.SetException(e); }
                });
            }
            queue.m_event.Raise();
            return task.Task;
        }

        /// <summary>Drops the waiting requests; their tasks end cancelled.</summary>
        public static void Clear() => s_current?.Take().ForEach(request => request(true));

        /// <summary>Revit calls this on its API thread once the event is raised: the waiting requests run in order.</summary>
        public void Execute(UIApplication app) => Take().ForEach(request => request(false));

        public string GetName() => "CW work queue";

        /// <summary>Ends the queue (its waiting requests are cancelled); requests run at once again.</summary>
        public void Dispose()
        {
            Take().ForEach(request => request(true));
            Interlocked.CompareExchange(ref s_current, null, this);
        }

        private List<Action<bool>> Take()
        {
            lock (m_waiting)
            {
                var waiting = new List<Action<bool>>(m_waiting);
                m_waiting.Clear();
                return waiting;
            }
        }
    }
}
