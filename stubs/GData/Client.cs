// Stands in for the spreadsheet service's client library (namespace Google.GData.Client), which
// no package registry serves. It holds only the members the licence activation calls, and it
// always refuses: every call that would reach the server throws GDataRequestException.
using System;
using System.Collections.Generic;

namespace Google.GData.Client
{
    /// <summary>The failure of a request to the service.</summary>
    public class GDataRequestException : Exception
    {
        public GDataRequestException(string message) : base(message) { }

        internal static GDataRequestException Refused(string what)
        {
            return new GDataRequestException(what + ": request refused, the spreadsheet service cannot be reached");
        }
    }

    /// <summary>A connection to the service.</summary>
    public class Service
    {
        private string userName;
        private string password;

        public Service(string applicationName) { }

        /// <summary>Keeps the credentials for later requests; sends nothing.</summary>
        public void setUserCredentials(string username, string password)
        {
            this.userName = username;
            this.password = password;
        }

        public AtomFeed Query(FeedQuery feedQuery)
        {
            throw GDataRequestException.Refused("Query " + (feedQuery == null ? "" : feedQuery.Uri));
        }

        public AtomFeed Batch(AtomFeed feed, Uri batchUri)
        {
            throw GDataRequestException.Refused("Batch " + batchUri);
        }
    }

    /// <summary>A query for a feed at an address.</summary>
    public class FeedQuery
    {
        public FeedQuery() { }

        public FeedQuery(string baseUri)
        {
            Uri = baseUri;
        }

        public string Uri { get; set; }
    }

    public class AtomTextConstruct
    {
        public string Text { get; set; }
    }

    public class AtomLink
    {
        public string Rel { get; set; }
        public string Type { get; set; }
        public string HRef { get; set; }
    }

    public class AtomLinkCollection : List<AtomLink>
    {
        /// <summary>The first link with relation rel (and type, when one is given), or null.</summary>
        public AtomLink FindService(string rel, string type)
        {
            foreach (AtomLink link in this)
            {
                if (link.Rel == rel && (type == null || link.Type == type))
                    return link;
            }
            return null;
        }
    }

    public enum GDataBatchOperationType
    {
        update
    }

    public class GDataBatchStatus
    {
        public int Code { get; set; }
    }

    /// <summary>The batch data of one entry: its id, operation and, once sent, its status.</summary>
    public class GDataBatchEntryData
    {
        public GDataBatchEntryData(string id, GDataBatchOperationType type)
        {
            Id = id;
            Status = new GDataBatchStatus();
        }

        public string Id { get; set; }
        public GDataBatchStatus Status { get; set; }
    }

    public class AtomEntry
    {
        public AtomEntry()
        {
            Title = new AtomTextConstruct();
            Links = new AtomLinkCollection();
        }

        public AtomTextConstruct Title { get; set; }
        public AtomLinkCollection Links { get; private set; }
        public Service Service { get; set; }
        public GDataBatchEntryData BatchData { get; set; }

        public void Delete()
        {
            throw GDataRequestException.Refused("Delete");
        }

        public void Update()
        {
            throw GDataRequestException.Refused("Update");
        }
    }

    public class AtomEntryCollection : List<AtomEntry>
    {
    }

    public class AtomFeed
    {
        public AtomFeed()
        {
            Entries = new AtomEntryCollection();
        }

        /// <summary>A new, empty feed for the same service and batch address as source.</summary>
        public AtomFeed(AtomFeed source) : this()
        {
            if (source != null)
            {
                Service = source.Service;
                Batch = source.Batch;
            }
        }

        public AtomEntryCollection Entries { get; private set; }
        public Service Service { get; set; }

        /// <summary>The address batch requests for this feed go to.</summary>
        public string Batch { get; set; }

        public AtomEntry Insert(AtomEntry newEntry)
        {
            throw GDataRequestException.Refused("Insert");
        }
    }
}
