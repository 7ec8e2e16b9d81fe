// Stands in for the spreadsheet service's client library (namespace Google.GData.Spreadsheets),
// which no package registry serves. It holds only the members the licence activation calls, and
// it always refuses: every query throws Google.GData.Client.GDataRequestException.
using System.Collections.Generic;
using Google.GData.Client;

namespace Google.GData.Spreadsheets
{
    public class SpreadsheetsService : Service
    {
        public SpreadsheetsService(string applicationName) : base(applicationName) { }

        /// <summary>
        /// Where the library's query fetches the user's spreadsheet feed from the service, this
        /// stub sends nothing and never returns a feed; the other Query overloads here do the same.
        /// </summary>
        public SpreadsheetFeed Query(SpreadsheetQuery feedQuery)
        {
            throw GDataRequestException.Refused("Query spreadsheets");
        }

        public WorksheetFeed Query(WorksheetQuery feedQuery)
        {
            throw GDataRequestException.Refused("Query worksheets " + feedQuery.Uri);
        }

        public CellFeed Query(CellQuery feedQuery)
        {
            throw GDataRequestException.Refused("Query cells " + feedQuery.Uri);
        }

        public ListFeed Query(ListQuery feedQuery)
        {
            throw GDataRequestException.Refused("Query list " + feedQuery.Uri);
        }
    }

    public class SpreadsheetQuery : FeedQuery
    {
        public SpreadsheetQuery() { }
    }

    public class WorksheetQuery : FeedQuery
    {
        public WorksheetQuery(string baseUri) : base(baseUri) { }
    }

    public class CellQuery : FeedQuery
    {
        public CellQuery(string baseUri) : base(baseUri) { }

        public uint MinimumRow { get; set; }
        public uint MaximumRow { get; set; }
        public uint MinimumColumn { get; set; }
        public uint MaximumColumn { get; set; }
    }

    public class ListQuery : FeedQuery
    {
        public ListQuery(string baseUri) : base(baseUri) { }

        /// <summary>The structured query the rows must match.</summary>
        public string SpreadsheetQuery { get; set; }
    }

    public class SpreadsheetEntry : AtomEntry { }

    public class WorksheetEntry : AtomEntry { }

    public class CellEntry : AtomEntry
    {
        public class CellElement
        {
            public uint Row { get; set; }
            public uint Column { get; set; }
            public string InputValue { get; set; }
            public string Value { get; set; }
        }

        public CellEntry()
        {
            Cell = new CellElement();
        }

        public CellElement Cell { get; set; }

        public string Value
        {
            get { return Cell.Value; }
            set { Cell.Value = value; }
        }
    }

    public class ListEntry : AtomEntry
    {
        /// <summary>One column of a row: its name and its value.</summary>
        public class Custom
        {
            public string LocalName { get; set; }
            public string Value { get; set; }
        }

        public class CustomElementCollection : List<Custom> { }

        public ListEntry()
        {
            Elements = new CustomElementCollection();
        }

        public CustomElementCollection Elements { get; private set; }
    }

    public class SpreadsheetFeed : AtomFeed { }

    public class WorksheetFeed : AtomFeed { }

    public class ListFeed : AtomFeed { }

    public class CellFeed : AtomFeed
    {
        /// <summary>The cell at row, column among the entries this feed holds, or null.</summary>
        public CellEntry this[uint row, uint column]
        {
            get
            {
                foreach (AtomEntry entry in Entries)
                {
                    CellEntry cell = entry as CellEntry;
                    if (cell != null && cell.Cell.Row == row && cell.Cell.Column == column)
                        return cell;
                }
                return null;
            }
        }
    }
}
