// Stand-in for the phone system's client library: the phone system reports each incoming call as one line (the caller's number) over TCP to the address the program listens on.
using System;
using System.ComponentModel;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace ctiClientLibrary
{
    public class CallEventArgs : EventArgs
    {
        public CallEventArgs(string telNo) { TelNo = telNo; }
        public string TelNo { get; }
    }
}

namespace TcpCtiClientLibrary
{
    using ctiClientLibrary;

    public class TcpCtiClient : IDisposable
    {
        TcpListener listener;
        Thread thread;

        public event EventHandler<CallEventArgs> Incoming;

        // Events are raised through this object (a form) so handlers run on its thread.
        public ISynchronizeInvoke SynchronizingObject { get; set; }

        public int Port => listener == null ? 0 : ((IPEndPoint)listener.LocalEndpoint).Port;

        public void Open(string host, int port)
        {
            listener = new TcpListener(IPAddress.Parse(string.IsNullOrEmpty(host) ? "127.0.0.1" : host), port);
            listener.Start();
            thread = new Thread(Listen) { IsBackground = true };
            thread.Start();
        }

        void Listen()
        {
            while (true)
            {
                TcpClient client;
                try { client = listener.AcceptTcpClient(); }
                catch (Exception) { return; }
                using (client)
                using (var reader = new StreamReader(client.GetStream(), Encoding.ASCII))
                {
                    string line;
                    try
                    {
                        while ((line = reader.ReadLine()) != null)
                            if (line.Trim() != "") Raise(new CallEventArgs(line.Trim()));
                    }
                    catch (IOException) { }
                }
            }
        }

        void Raise(CallEventArgs e)
        {
            var sync = SynchronizingObject;
            if (sync != null && sync.InvokeRequired)
                sync.BeginInvoke(new Action<CallEventArgs>(OnIncoming), new object[] { e });
            else
                OnIncoming(e);
        }

        protected virtual void OnIncoming(CallEventArgs e) => Incoming?.Invoke(this, e);

        public void Close()
        {
            listener?.Stop();
            listener = null;
        }

        public void Dispose() => Close();
    }
}
