// Stand-in for the web photo-album client library: albums are folders under picasa/<user>/ beside the program, photos are their files, addresses are file URIs.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Threading;

namespace Google.GData.Client
{
    public class AtomTextConstruct
    {
        public string Text { get; set; }
    }

    public class OAuth2Parameters
    {
        public string ClientId { get; set; }
        public string ClientSecret { get; set; }
        public string RedirectUri { get; set; }
        public string Scope { get; set; }
        public string AccessCode { get; set; }
        public string AccessToken { get; set; }
    }

    public static class OAuthUtil
    {
        // The sign-in page: a local page whose title carries the code, as the installed-application flow shows it.
        public static string CreateOAuth2AuthorizationUrl(OAuth2Parameters parameters)
        {
            string dir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "picasa");
            Directory.CreateDirectory(dir);
            string page = Path.Combine(dir, "signin.html");
            string code = Guid.NewGuid().ToString("N");
            File.WriteAllText(page, "<html><head><title>Success code=" + code + "</title></head><body>" + code + "</body></html>");
            return new Uri(page).AbsoluteUri;
        }

        public static void GetAccessToken(OAuth2Parameters parameters)
        {
            if (string.IsNullOrEmpty(parameters.AccessCode))
                throw new InvalidOperationException("access code missing");
            parameters.AccessToken = parameters.AccessCode;
        }
    }

    public class GOAuth2RequestFactory
    {
        public OAuth2Parameters Parameters { get; }
        public GOAuth2RequestFactory(string service, string applicationName, OAuth2Parameters parameters)
        {
            Parameters = parameters;
        }
    }

    public class MediaFileSource
    {
        public Stream Stream { get; }
        public string Name { get; }
        public string ContentType { get; }
        public MediaFileSource(Stream stream, string name, string contentType)
        {
            Stream = stream;
            Name = name;
            ContentType = contentType;
        }
    }

    public class AsyncOperationCompletedEventArgs : AsyncCompletedEventArgs
    {
        public AsyncOperationCompletedEventArgs(Exception error, object userState, Google.GData.Photos.PicasaFeed feed, Google.GData.Photos.PicasaEntry entry)
            : base(error, false, userState)
        {
            Feed = feed;
            Entry = entry;
        }
        public Google.GData.Photos.PicasaFeed Feed { get; }
        public Google.GData.Photos.PicasaEntry Entry { get; }
    }

    public class AsyncOperationProgressEventArgs : ProgressChangedEventArgs
    {
        public AsyncOperationProgressEventArgs(int percent, object userState) : base(percent, userState) { }
    }

    public delegate void AsyncOperationCompletedEventHandler(object sender, AsyncOperationCompletedEventArgs e);
    public delegate void AsyncOperationProgressEventHandler(object sender, AsyncOperationProgressEventArgs e);
}

namespace Google.GData.Extensions
{
    public class ExtensionCollection<T> : List<T> { }
}

namespace Google.GData.Extensions.MediaRss
{
    public class MediaThumbnail
    {
        public Hashtable Attributes { get; } = new Hashtable();
    }

    public class MediaGroup
    {
        public Google.GData.Extensions.ExtensionCollection<MediaThumbnail> Thumbnails { get; } = new Google.GData.Extensions.ExtensionCollection<MediaThumbnail>();
    }
}

namespace Google.GData.Photos
{
    using Google.GData.Client;
    using Google.GData.Extensions.MediaRss;

    public class PicasaEntry
    {
        internal string path;
        public AtomTextConstruct Title { get; } = new AtomTextConstruct();
        public MediaGroup Media { get; } = new MediaGroup();
        internal string summary = "";
        internal string access = "";

        // An album's photo feed; a photo has none.
        public string FeedUri
        {
            get { return path != null && Directory.Exists(path) ? new Uri(path + Path.DirectorySeparatorChar).AbsoluteUri : null; }
        }

        public void Delete()
        {
            if (path == null) throw new InvalidOperationException("entry not stored");
            if (Directory.Exists(path)) Directory.Delete(path, true);
            else File.Delete(path);
        }

        internal static PicasaEntry FromPath(string p)
        {
            var e = new PicasaEntry { path = p };
            e.Title.Text = Directory.Exists(p) ? Path.GetFileName(p) : Path.GetFileNameWithoutExtension(p);
            if (File.Exists(p))
            {
                int width = 0;
                try { using (var img = System.Drawing.Image.FromFile(p)) width = img.Width; } catch { }
                var t = new MediaThumbnail();
                t.Attributes["url"] = new Uri(p).AbsoluteUri;
                t.Attributes["width"] = width.ToString();
                e.Media.Thumbnails.Add(t);
            }
            return e;
        }
    }

    public class PhotoEntry : PicasaEntry
    {
        public MediaFileSource MediaSource { get; set; }
    }

    public class PicasaFeed
    {
        internal string path;
        public List<PicasaEntry> Entries { get; } = new List<PicasaEntry>();
        public string Post { get { return new Uri(path + Path.DirectorySeparatorChar).AbsoluteUri; } }

        internal static PicasaFeed Read(string dir)
        {
            var f = new PicasaFeed { path = dir };
            Directory.CreateDirectory(dir);
            var dirs = Directory.GetDirectories(dir);
            Array.Sort(dirs, (a, b) => Directory.GetCreationTimeUtc(b).CompareTo(Directory.GetCreationTimeUtc(a)));
            foreach (var d in dirs) f.Entries.Add(PicasaEntry.FromPath(d));
            var files = Directory.GetFiles(dir, "*.jpg");
            Array.Sort(files, StringComparer.Ordinal);
            foreach (var p in files) f.Entries.Add(PicasaEntry.FromPath(p));
            return f;
        }
    }

    public class Album
    {
        public PicasaEntry PicasaEntry { get; } = new PicasaEntry();
        public string Title { get { return PicasaEntry.Title.Text; } set { PicasaEntry.Title.Text = value; } }
        public string Summary { get { return PicasaEntry.summary; } set { PicasaEntry.summary = value; } }
        public string Access { get { return PicasaEntry.access; } set { PicasaEntry.access = value; } }
        public bool CommentingEnabled { get; set; }
    }

    public class Photo
    {
        PicasaEntry entry;
        public PicasaEntry AtomEntry { get { return entry; } set { entry = value; } }
        public string Id { get { return entry == null ? "" : Path.GetFileNameWithoutExtension(entry.path); } }
        public Uri PhotoUri { get { return new Uri(entry.path); } }
        public string AlbumId { get { return Path.GetFileName(Path.GetDirectoryName(entry.path)); } }
    }

    public class PicasaQuery
    {
        public Uri Uri { get; set; }

        public static string CreatePicasaUri(string user)
        {
            string dir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "picasa", user ?? "");
            Directory.CreateDirectory(dir);
            return new Uri(dir + Path.DirectorySeparatorChar).AbsoluteUri;
        }
    }

    public class AlbumQuery : PicasaQuery { }

    public class PicasaService
    {
        public PicasaService(string applicationName) { }

        public GOAuth2RequestFactory RequestFactory { get; set; }

        public event AsyncOperationCompletedEventHandler AsyncOperationCompleted;
        public event AsyncOperationProgressEventHandler AsyncOperationProgress;

        static string LocalDir(Uri uri)
        {
            if (!uri.IsFile) throw new ArgumentException("not an album address: " + uri);
            return uri.LocalPath.TrimEnd(Path.DirectorySeparatorChar);
        }

        void CheckSignedIn()
        {
            if (RequestFactory == null || string.IsNullOrEmpty(RequestFactory.Parameters.AccessToken))
                throw new UnauthorizedAccessException("not signed in");
        }

        public PicasaFeed Query(PicasaQuery query)
        {
            CheckSignedIn();
            return PicasaFeed.Read(LocalDir(query.Uri));
        }

        public Stream Query(Uri uri)
        {
            return File.OpenRead(uri.LocalPath);
        }

        public PicasaEntry Insert(PicasaFeed feed, PicasaEntry entry)
        {
            CheckSignedIn();
            string dir = Path.Combine(feed.path, entry.Title.Text);
            Directory.CreateDirectory(dir);
            return PicasaEntry.FromPath(dir);
        }

        public void QueryFeedAync(Uri uri, DateTime ifModifiedSince, object userState)
        {
            Run(userState, () => new AsyncOperationCompletedEventArgs(null, userState, PicasaFeed.Read(LocalDir(uri)), null));
        }

        public void InsertAsync(Uri uri, PhotoEntry entry, object userState)
        {
            Run(userState, () =>
            {
                string dir = LocalDir(uri);
                string name = Path.GetFileNameWithoutExtension(entry.MediaSource.Name);
                string dest = Path.Combine(dir, name + ".jpg");
                using (var fs = File.Create(dest)) entry.MediaSource.Stream.CopyTo(fs);
                entry.MediaSource.Stream.Dispose();
                return new AsyncOperationCompletedEventArgs(null, userState, null, PicasaEntry.FromPath(dest));
            });
        }

        // The work runs on a pool thread; the events come back on the caller's thread.
        void Run(object userState, Func<AsyncOperationCompletedEventArgs> work)
        {
            var ctx = SynchronizationContext.Current ?? new SynchronizationContext();
            ThreadPool.QueueUserWorkItem(_ =>
            {
                AsyncOperationCompletedEventArgs done;
                try { done = work(); }
                catch (Exception ex) { done = new AsyncOperationCompletedEventArgs(ex, userState, null, null); }
                ctx.Post(__ =>
                {
                    AsyncOperationProgress?.Invoke(this, new AsyncOperationProgressEventArgs(100, userState));
                    AsyncOperationCompleted?.Invoke(this, done);
                }, null);
            });
        }
    }
}

namespace Google.Picasa
{
}
