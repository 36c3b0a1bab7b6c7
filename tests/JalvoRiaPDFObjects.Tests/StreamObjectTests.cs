/*
 * Xunit facts for the stream objects: a nested subclass writes a chosen number of zero bytes into
 * the inherited memory stream, and the facts check the length recorded by Commit, the released
 * state after Dispose, and a binary stream's raw filter and absent dictionary.
 */
using System;
using JalvoRia.PDF.Objects;
using Xunit;

public class StreamObjectTests
{
    // A stream with content, written as a subclass writes it.
    class ContentStream : StreamObject
    {
        public ContentStream(int length) { m_MemoryStream.Write(new byte[length], 0, length); }
    }

    [Fact]
    public void CommitRecordsTheStreamLength()
    {
        var stream = new ContentStream(42);
        stream.Commit();
        // The entry is expected as a long, 42L, equal to the bytes written.
        Assert.Equal(42L, stream.Dictionary["Length"]);
        Assert.Equal(42, stream.GetStreamLength());
    }

    [Fact]
    public void DisposeReleasesTheStreamAndCommitThenFails()
    {
        var stream = new ContentStream(5);
        stream.Dispose();
        Assert.Null(stream.GetStream());
        Assert.Equal(0, stream.GetStreamLength());
        Assert.Throws<NullReferenceException>(() => stream.Commit());
    }

    [Fact]
    public void ABinaryStreamIsRawWithNoDictionaryAndCommitDoesNothing()
    {
        var binary = new BinaryStreamObject(new byte[] { 1, 2, 3 });
        binary.Commit();
        Assert.Equal(StreamObject.enum_FilterType.Raw, binary.FilterType);
        Assert.Null(binary.Dictionary);
    }
}
