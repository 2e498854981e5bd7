/*
 * Case-insensitive comparer for sorting: two PageRecord objects are ordered by Name, and any other
 * pair is compared as the objects themselves.
 */
using System.Collections;

internal class EntryComparer : IComparer
{
    int IComparer.Compare(object first, object second)
    {
        if (first is ArchiveReader.PageRecord && second is ArchiveReader.PageRecord)
        {
            return new CaseInsensitiveComparer().Compare(((ArchiveReader.PageRecord)first).Name, ((ArchiveReader.PageRecord)second).Name);
        }
        // A pair with only one PageRecord also ends up here.
        return new CaseInsensitiveComparer().Compare(first, second);
    }
}
