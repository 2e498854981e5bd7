/*
 * Keeps MessageArgs entries in arrival order with a read cursor. Add appends, and Dequeue returns
 * the entry at the cursor and advances it without removing anything. MoveFirst rewinds so entries
 * can be read again, and Clear empties the list. A ReaderWriterLock guards the list and the
 * cursor, while hasNew records that something was added since the last NotifyNew, which clears it
 * and raises MessageNew.
 */
using System;
using System.Threading;
using System.Collections;

namespace DRADETEC.Net {


	/// <summary>
	/// パケットなどのキューをアプリケーションが利用できるようにするクラスです。
	/// </summary>
    public class MessageLog
    {
        /// <summary>
        /// MessageNewイベントハンドラー
        /// </summary>
        public event EventHandler MessageNew;

        /// <summary>
        /// MessageNewイベントの発行
        /// </summary>
        /// <param name="e">発行するEventArgs</param>
        protected virtual void OnMessageNew(EventArgs e)
        {
            if (this.MessageNew != null)
            {
                this.MessageNew(this, e);
            }
        }
        private int position;
        private ArrayList list;
        private bool hasNew;
        /// <summary>
        /// Timeout -1 in every acquire means callers wait without limit.
        /// </summary>
        private readonly ReaderWriterLock listLock;

        internal bool HasNewMessage { get { return this.hasNew; } }

        internal MessageLog()
        {
            this.list = new ArrayList();
            this.hasNew = false;
            this.position = 0;
            this.listLock = new ReaderWriterLock();
        }

        /// <summary>
        /// 次読み込めるデータが存在するかどうかを判断する
        /// </summary>
        /// <returns></returns>
        public bool Eof()
        {
            bool result;

            try
            {
                listLock.AcquireReaderLock(-1);
                // With three entries and two dequeues the cursor is 2 and this is false; after the
                // third dequeue it is 3 and this is true.
                result = list.Count <= position;
            }
            finally
            {
                listLock.ReleaseReaderLock();
            }
            return result;
        }

        /// <summary>
        /// 先頭のMessageArgsに移動する。
        /// </summary>
        public void MoveFirst()
        {
            try
            {
                listLock.AcquireWriterLock(-1);
                position = 0;
            }
            finally
            {
                listLock.ReleaseWriterLock();
            }
        }

        internal void Add(MessageArgs messageArgs)
        {
            try
            {
                listLock.AcquireWriterLock(-1);
                list.Add(messageArgs);
                hasNew = true;
            }
            finally
            {
                listLock.ReleaseWriterLock();
            }
        }


        /// <summary>
        /// 次のMessageArgs(情報)を取得する
        /// </summary>
        /// <returns></returns>
        public MessageArgs Dequeue()
        {
            MessageArgs messageArgs;
            MessageArgs result;

            try
            {
                // A writer lock is needed even to read, because the cursor moves.
                listLock.AcquireWriterLock(-1);
                // Past the end, null is returned and the cursor stays put, so after a later Add
                // the next call succeeds.
                if (list.Count <= position)
                {
                    result = null;
                }
                else
                {
                    messageArgs = (MessageArgs)list[position];
                    position++;
                    result = messageArgs;
                }
            }
            finally
            {
                listLock.ReleaseWriterLock();
            }
            return result;
        }
        /// <summary>
        /// FIFO形式のリストを全部クリアする。
        /// </summary>
        public void Clear()
        {
            try
            {
                listLock.AcquireWriterLock(-1);
                list.Clear();
                position = 0;
            }
            finally
            {
                listLock.ReleaseWriterLock();
            }
        }

        internal void NotifyNew()
        {
            // hasNew is cleared before the event and outside the lock, and handlers run
            // synchronously on the caller's thread.
            hasNew = false;
            OnMessageNew(EventArgs.Empty);
        }


    }

}
