/*
 * Represents one IMAP message by its UID, size, mailbox and a local copy of its flags, with header
 * and body bytes filled in by handlers for GetHeader and GetBody command events. Flag changes,
 * copies and deletions build IMAP commands and hand them to RunCommand. RunCommand groups mails by
 * mailbox, checks that each connection is up, runs a SELECT plus the command per group, then
 * replaces local flags with what the server returned. DeleteAnsync queues the same pair without
 * waiting and updates flags when the command completes. Progress events may be raised
 * synchronously or through BeginInvoke, while the loaded events always use BeginInvoke.
 */
using System;
using System.IO;
using System.Collections.Generic;
using Mail.Contracts;
using Mail.Operations;

namespace DRADETEC.Net
{
    /// <summary>
    /// IMAPサーバのメールを取得しコマンドを発行できるメールデータクラスです。
    /// </summary>
    public class MailData_Imap : IMailData
    {
        /// <summary>
        /// IMAPプロトコルの本文データ読み込みイベント
        /// </summary>
        public event DataReceiveHandler BodyDataReceive;

        /// <summary>
        /// BodyDataReceiveイベントを発行します。
        /// </summary>
        /// <param name="e">通知する情報</param>
        protected virtual void OnBodyDataReceive(DataReceiveArgs e)
        {
            // Handlers are copied nowhere, so one could unsubscribe between the null check and the
            // invoke. BeginInvoke works only on a delegate with a single target, so each
            // subscriber is invoked on its own.
            if (this.BodyDataReceive != null)
            {
                // invokeAsync becomes true once a command progress handler has run. From then on,
                // each subscriber is started through BeginInvoke and the raiser does not wait for
                // it.
                if (this.invokeAsync)
                {
                    foreach (DataReceiveHandler handler in this.BodyDataReceive.GetInvocationList())
                    {
                        handler.BeginInvoke(this, e, null, null);
                    }
                }
                else
                {
                    this.BodyDataReceive.Invoke(this, e);
                }
            }
        }

        /// <summary>
        /// IMAPプロトコルのヘッダデータ読み込みイベント
        /// </summary>
        public event DataReceiveHandler HeaderDataReceive;

        /// <summary>
        /// Headerオブジェクトデータ受信<para></para>
        /// HeaderDataReceiveイベントを発行します。
        /// </summary>
        /// <param name="e">通知する情報</param>
        protected virtual void OnHeaderDataReceive(DataReceiveArgs e)
        {
            // Same dispatch rule as the body progress event, keyed on the same invokeAsync field.
            if (this.HeaderDataReceive != null)
            {
                if (this.invokeAsync)
                {
                    foreach (DataReceiveHandler handler in this.HeaderDataReceive.GetInvocationList())
                    {
                        handler.BeginInvoke(this, e, null, null);
                    }
                }
                else
                {
                    this.HeaderDataReceive.Invoke(this, e);
                }
            }
        }

        /// <summary>
        /// BodyLoadedイベント
        /// </summary>
        public event System.EventHandler BodyLoaded;

        /// <summary>
        /// BodyLoadedイベントを発行します。
        /// </summary>
        /// <param name="e">通知する情報</param>
        protected virtual void OnBodyLoaded(EventArgs e)
        {
            // Unlike the progress events, BodyLoaded is always dispatched with BeginInvoke, one
            // subscriber at a time, so handlers do not block OnBodyCommandFinalized.
            if (this.BodyLoaded != null)
            {
                foreach (System.EventHandler handler in this.BodyLoaded.GetInvocationList())
                {
                    handler.BeginInvoke(this, e, null, null);
                }
            }
        }

        /// <summary>
        /// HeaderLoadedイベント<para></para>
        /// </summary>
        public event System.EventHandler HeaderLoaded;

        /// <summary>
        /// 呼ばれたときにHeaderLoadedイベントを発行します。
        /// </summary>
        /// <param name="e">通知する情報</param>
        protected virtual void OnHeaderLoaded(DataLoadedArgs e)
        {
            // The DataLoadedArgs is passed as plain EventArgs, so handlers must cast e to read the
            // error state.
            if (this.HeaderLoaded != null)
            {
                foreach (System.EventHandler handler in this.HeaderLoaded.GetInvocationList())
                {
                    handler.BeginInvoke(this, e, null, null);
                }
            }
        }
        /// <summary>
        /// メールのUIDプロパティ
        /// </summary>
        public string UID
        {
            get
            {
                return this.uid;
            }
            private set
            {
                this.uid = value;
            }
        }
        /// <summary>
        /// メールのサイズ
        /// </summary>
        public int Length
        {
            get
            {
                return this.length;
            }
            private set
            {
                this.length = value;
            }
        }
        /// <summary>
        /// Serializes the instance-level flag and copy commands and DeleteAnsync on this mail; the
        /// static overloads do not take it.
        /// </summary>
        private readonly object syncRoot = new object();
        /// <summary>
        /// 読み込み済みのヘッダのバイト数
        /// </summary>
        public int HeaderLoadedLength { get { return this.headerLoadedLength; } }
        /// <summary>
        /// 読み込み済みの本文のバイト数
        /// </summary>
        public int BodyLoadedLength { get { return this.bodyLoadedLength; } }
        /// <summary>
        /// IMAPサーバから受信したメールボディStreamデータ
        /// </summary>
        public Stream DataStream
        {
            get
            {
                // Null until OnBodyCommandFinalized stores non-null body bytes.
                if (this.bodyData == null)
                {
                    return null;
                }
                // Each call wraps the same byte array in a fresh MemoryStream at position 0, so
                // readers don't share a position. The array is not copied, so writing to the
                // stream changes the stored body.
                return new MemoryStream(this.bodyData);
            }
        }

        /// <summary>
        /// HeaderのStreamデータ
        /// </summary>
        public Stream HeaderStream
        {
            get
            {
                if (this.headerData == null)
                {
                    return null;
                }
                return new MemoryStream(this.headerData);
            }
        }

        /// <summary>
        /// メールのフラグ
        /// </summary>
        public string[] Flags
        {
            get
            {
                // Returns a copy, so changing the array leaves the stored flags untouched.
                return this.flagList.ToArray();
            }
        }

        /// <summary>
        /// メールが格納されているメールボックス
        /// </summary>
        public Mailbox Mailbox 
        {
            get
            {
                return this.mailbox;
            }
            private set
            {
                this.mailbox = value;
            }
        }

        private byte[] bodyData;
        private byte[] headerData;
        private int bodyLoadedLength;
        private int headerLoadedLength;
        /// <summary>
        /// Chooses between synchronous and BeginInvoke dispatch for the progress events; it is set
        /// by the command progress handlers.
        /// </summary>
        private bool invokeAsync;
        private List<string> flagList;
        private string uid;
        private int length;
        private Mailbox mailbox;

        internal MailData_Imap(string uid, int length, List<string> flags, Mailbox mailbox)
        {
            this.UID = uid;
            this.Length = length;
            this.Mailbox = mailbox;
            // The caller's list is kept by reference, and later server results clear and refill
            // that same list.
            this.flagList = flags;
        }
        /// <summary>
        /// 指定されたメールボックスへメールをコピーします。
        /// </summary>
        public bool Copy(Mailbox mailbox)
        {
            if (mailbox == null)
            {
                return false;
            }
            lock (this.syncRoot)
            {
                MailData_Imap[] mails = new MailData_Imap[] { this };
                // Wrapped in a one-element array so the single mail goes through the same grouping
                // path as the static overload.
                return RunCommand(mails, ml => new CopyCommand(ml, mailbox));
            }
        }

        /// <summary>
        /// 指定されたメールをコピーします。
        /// </summary>
        /// <param name="mails">コピーするメールリスト</param>
        /// <param name="mailbox">コピー先のメールボックス</param>
        public static bool Copy(MailData_Imap[] mails, Mailbox mailbox)
        {
            // A null target fails before any grouping; a null or empty mails array with a valid
            // target returns true.
            if (mailbox == null)
            {
                return false;
            }
            return MailData_Imap.RunCommand(mails, ml => new CopyCommand(ml, mailbox));
        }

        /// <summary>
        /// 指定のフラグがセットされているかどうかを判定します。
        /// </summary>
        /// <param name="flags">フラグ名</param>
        /// <returns>結果</returns>
        public bool HasFlag(params string[] flags)
        {
            foreach (string flag in flags)
            {
                // Every name must be present, compared with ordinal, case-sensitive equality. An
                // empty array returns true.
                if (!this.flagList.Exists(ff => ff == flag))
                {
                    return false;
                }
            }
            return true;
        }

        /// <summary>
        /// 指定のフラグがセットされているかどうかを判定します。
        /// </summary>
        /// <param name="flag">フラグ名</param>
        /// <returns>結果</returns>
        public bool HasFlag(MailFlags flag)
        {
            // With flags {\Seen}, HasFlag(MailFlags.Seen | MailFlags.Flagged) checks \Seen, then
            // \Flagged, and returns false. A value with no bits maps to no names and returns true.
            return this.HasFlag(ToFlagNames(flag));
        }

        /// <summary>
        /// フラグを追加します。
        /// </summary>
        /// <param name="flag">フラグ名</param>
        /// <returns>処理結果</returns>
        public bool AddFlag(MailFlags flag)
        {
            return this.AddFlag(ToFlagNames(flag));
        }
        /// <summary>
        /// フラグを追加します。
        /// </summary>
        /// <param name="flags">フラグ名</param>
        /// <returns>処理結果</returns>
        public bool AddFlag(params string[] flags)
        {
            // There is nothing to add, so no command is sent. A MailFlags value with no bits set
            // arrives here as an empty array.
            if (flags == null || flags.Length == 0)
            {
                return true;
            }
            lock (this.syncRoot)
            {
                MailData_Imap[] mails = new MailData_Imap[] { this };
                return RunCommand(mails, ml => new AddFlagCommand(flags, ml));
            }
        }

        /// <summary>
        /// 指定されたメールのフラグを追加します。
        /// </summary>
        /// <param name="mails">フラグ追加リスト</param>
        /// <param name="flag">フラグ名</param>
        public static bool AddFlag(MailData_Imap[] mails, MailFlags flag)
        {
            return MailData_Imap.AddFlag(mails, ToFlagNames(flag));
        }
        /// <summary>
        /// 指定されたメールのフラグを追加します。
        /// </summary>
        /// <param name="mails">フラグ追加リスト</param>
        /// <param name="flags">フラグ名</param>
        /// <returns>処理結果</returns>
        public static bool AddFlag(MailData_Imap[] mails, params string[] flags)
        {
            if (flags == null || flags.Length == 0)
            {
                return true;
            }
            return MailData_Imap.RunCommand(mails, ml => new AddFlagCommand(flags, ml));
        }

        /// <summary>
        /// フラグを外します。
        /// </summary>
        /// <param name="flag">フラグ名</param>
        /// <returns>処理結果</returns>
        public bool RemoveFlag(MailFlags flag)
        {
            return this.RemoveFlag(ToFlagNames(flag));
        }
        /// <summary>
        /// フラグを外します。
        /// </summary>
        /// <param name="flags">フラグ名</param>
        /// <returns>処理結果</returns>
        public bool RemoveFlag(params string[] flags)
        {
            if (flags == null || flags.Length == 0)
            {
                return true;
            }
            lock (this.syncRoot)
            {
                MailData_Imap[] mails = new MailData_Imap[] { this };
                return RunCommand(mails, ml => new RemoveFlagCommand(flags, ml));
            }
        }

        /// <summary>
        /// 指定されたメールのフラグを外します。
        /// </summary>
        /// <param name="mails">フラグを外すメールリスト</param>
        /// <param name="flag">フラグ名</param>
        public static bool RemoveFlag(MailData_Imap[] mails, MailFlags flag)
        {
            return MailData_Imap.RemoveFlag(mails, ToFlagNames(flag));
        }
        /// <summary>
        /// 指定されたメールのフラグを外します。
        /// </summary>
        /// <param name="mails">フラグを外すメールリスト</param>
        /// <param name="flags">フラグ名</param>
        /// <returns>処理結果</returns>
        public static bool RemoveFlag(MailData_Imap[] mails, params string[] flags)
        {
            if (flags == null || flags.Length == 0)
            {
                return true;
            }
            return MailData_Imap.RunCommand(mails, ml => new RemoveFlagCommand(flags, ml));
        }

        /// <summary>
        /// 受け取ったメールデータをメールボックスごとにまとめてコマンドを実行する
        /// </summary>
        /// <param name="mails">受け取ったメールデータリスト</param>
        /// <param name="getCmd">実行するコマンドを作成する処理</param>
        /// <returns>作業が終わった時の結果</returns>
        private static bool RunCommand(MailData_Imap[] mails, Converter<MailData_Imap[], ImapCommand> getCmd)
        {
            // A null array, like an empty one, succeeds without sending anything. A null element
            // would throw when its Mailbox is read.
            if (mails == null)
            {
                return true;
            }
            List<MailData_Imap> list;
            // Mails are grouped by Mailbox so each group needs one SELECT, and each group keeps
            // the order the mails had in the input.
            Dictionary<Mailbox, List<MailData_Imap>> dictionary = new Dictionary<Mailbox, List<MailData_Imap>>();
            foreach (MailData_Imap data in mails)
            {
                if (dictionary.TryGetValue(data.Mailbox, out list))
                {
                    list.Add(data);
                }
                else
                {
                    dictionary.Add(data.Mailbox, new List<MailData_Imap>(new MailData_Imap[] { data }));
                }
            }
            // Every connection is checked before any command runs, so a disconnected mailbox fails
            // the call with nothing sent.
            foreach (Mailbox mailbox in dictionary.Keys)
            {
                if (!mailbox.Connection.Connected)
                {
                    return false;
                }
            }
            foreach (List<MailData_Imap> group in dictionary.Values)
            {
                MailData_Imap first = group[0];
                // The SELECT and the command share one sequence on the first mail's connection, so
                // the command works on that mailbox.
                ImapCommand selectCmd = first.Mailbox.Connection.CommandFactory.CreateSelectCommand(first.Mailbox);
                // getCmd receives the whole group at once, so one command carries all UIDs of that
                // mailbox.
                ImapCommand flagCmd = getCmd(group.ToArray());
                CommandSequence sequence = new CommandSequence(false, false, new ImapCommand[] { selectCmd, flagCmd });
                first.Mailbox.Connection.Execute(sequence);
                // IsError is read right after Execute returns. On failure the remaining groups are
                // not run, while groups already run keep their server-side changes.
                if (flagCmd.IsError)
                {
                    return false;
                }
                // A command that is not a FlagCommandBase leaves the local flags as they were.
                FlagCommandBase baseCmd = flagCmd as FlagCommandBase;
                if (baseCmd != null)
                {
                    // The local flags are replaced with what the server returned. Results are
                    // paired with mails by index, in the order of the group.
                    for (int i = 0; i < group.Count; i++)
                    {
                        // Clear followed by AddRange keeps the same list object, so a list shared
                        // with the constructor's caller sees the new flags.
                        group[i].flagList.Clear();
                        group[i].flagList.AddRange(baseCmd.ResultFlags[i]);
                    }
                }
            }
            return true;
        }

        internal static string[] ToFlagNames(MailFlags flag)
        {
            // Bits are tested in a fixed order, so Seen | Deleted gives {\Seen, \Deleted}, and
            // bits outside these six are ignored. Verbatim strings keep the leading backslash of
            // IMAP system flags.
            List<string> list = new List<string>();
            if ((flag & MailFlags.Seen) != 0)
            {
                list.Add(@"\Seen");
            }
            if ((flag & MailFlags.Answered) != 0)
            {
                list.Add(@"\Answered");
            }
            if ((flag & MailFlags.Flagged) != 0)
            {
                list.Add(@"\Flagged");
            }
            if ((flag & MailFlags.Deleted) != 0)
            {
                list.Add(@"\Deleted");
            }
            if ((flag & MailFlags.Draft) != 0)
            {
                list.Add(@"\Draft");
            }
            if ((flag & MailFlags.Recent) != 0)
            {
                list.Add(@"\Recent");
            }
            return list.ToArray();
        }

        private void OnBodyCommandDataReceive(object sender, DataReceiveArgs e)
        {
            // Stores the byte count reported so far, switches progress dispatch to BeginInvoke,
            // and raises BodyDataReceive with new args carrying that count.
            this.bodyLoadedLength = e.ReadLength;
            this.invokeAsync = true;
            this.OnBodyDataReceive(new DataReceiveArgs(this.bodyLoadedLength));
        }

        private void OnBodyCommandFinalized(object sender, EventArgs e)
        {
            // Both handlers are detached first so the finished command holds no reference to this
            // mail. The body bytes are then stored, and BodyLoaded reports whether the command
            // ended in error.
            GetBody command = (GetBody)sender;
            command.DataReceive -= OnBodyCommandDataReceive;
            command.Finalized -= OnBodyCommandFinalized;
            this.bodyData = command.BodyData;
            this.OnBodyLoaded(new DataLoadedArgs(command.IsError));
        }

        private void OnHeaderCommandDataReceive(object sender, DataReceiveArgs e)
        {
            // Header counterpart of OnBodyCommandDataReceive; the count is kept in
            // headerLoadedLength.
            this.headerLoadedLength = e.ReadLength;
            this.invokeAsync = true;
            this.OnHeaderDataReceive(new DataReceiveArgs(this.headerLoadedLength));
        }

        private void OnHeaderCommandFinalized(object sender, EventArgs e)
        {
            // Header counterpart of OnBodyCommandFinalized; HeaderStream returns null until
            // headerData is set here.
            GetHeader command = (GetHeader)sender;
            command.DataReceive -= OnHeaderCommandDataReceive;
            command.Finalized -= OnHeaderCommandFinalized;
            this.headerData = command.HeaderData;
            this.OnHeaderLoaded(new DataLoadedArgs(command.IsError));
        }

        /// <summary>
        /// フラグに[Deleted]をセットします。
        /// </summary>
        /// <returns>処理結果</returns>
        public bool Delete()
        {
            // Only the \Deleted flag is stored and no expunge is sent here, so the message stays
            // in the mailbox.
            return this.AddFlag(@"\Deleted");
        }
        /// <summary>
        /// フラグに[Deleted]をセットします。
        /// </summary>
        /// <param name="mails">フラグ追加リスト</param>
        /// <returns>処理結果</returns>
        public static bool Delete(MailData_Imap[] mails)
        {
            return MailData_Imap.AddFlag(mails, @"\Deleted");
        }

        /// <summary>
        /// フラグに[Deleted]を非同期でセットします。
        /// </summary>
        /// <returns>セットに成功したか</returns>
        public bool DeleteAnsync()
        {
            ImapCommand predecessorCmd;
            CommandSequence eventCmd;
            if (!this.Mailbox.Connection.Connected)
            {
                return false;
            }
            lock (this.syncRoot)
            {
                // The SELECT is created from this mail's own mailbox, so the store runs against
                // that folder.
                predecessorCmd = this.Mailbox.Connection.CommandFactory.CreateSelectCommand(this.Mailbox);
                AddFlagCommand storeCommand = new AddFlagCommand(new string[] { @"\Deleted" }, this);
                // Same SELECT-then-store pair as RunCommand, except that true is the sequence's
                // first argument where RunCommand passes false.
                eventCmd = new CommandSequence(true, false, new ImapCommand[] { predecessorCmd, storeCommand });
                ((CommandContract)storeCommand).Completed += (object sender, EventArgs e) =>
                {
                    // Runs when the store completes. On success, the single result row replaces
                    // the local flags; its index is 0 because only this mail was sent.
                    if (!storeCommand.IsError)
                    {
                        flagList.Clear();
                        flagList.AddRange(storeCommand.ResultFlags[0]);
                    }
                };
                this.Mailbox.Connection.Execute(eventCmd);
            }
            // True means only that the sequence was handed to Execute; the outcome shows later
            // through the flags.
            return true;
        }

        private void OnBodyFetchCheck(object sender, CommandContract.SkipArgs e)
        {
            // Sets Skip once the body bytes are already held, so a repeated request for them can
            // be skipped.
            if (this.bodyData != null)
            {
                e.Skip = true;
            }
        }

        private void OnBodyStreamCheck(object sender, CommandContract.SkipArgs e)
        {
            if (this.bodyData != null)
            {
                e.Skip = true;
            }
        }

        /// <summary>
        /// Same check as the body handlers, keyed on headerData instead of bodyData.
        /// </summary>
        private void OnHeaderFetchCheck(object sender, CommandContract.SkipArgs e)
        {
            if (this.headerData != null)
            {
                e.Skip = true;
            }
        }

        private void OnDataStreamCheck(object sender, CommandContract.SkipArgs e)
        {
            if (this.bodyData != null)
            {
                e.Skip = true;
            }
        }
    }
}
