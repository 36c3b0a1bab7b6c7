/*
 * Commits and disposes a new stream, printing its length before and after release, then prints a
 * byte-built binary stream's filter type and whether it has a dictionary.
 */
using System;
using System.Text;
using JalvoRia.PDF.Objects;

// What a caller does with the PDF stream objects.
class Program
{
    static void Main()
    {
        var stream = new StreamObject();
        stream.Commit();
        Console.WriteLine("StreamObject Length: " + stream.Dictionary["Length"]);
        Console.WriteLine("StreamObject GetStreamLength: " + stream.GetStreamLength());
        stream.Dispose();
        // Per the tests, a disposed stream returns null here and reports a length of zero below.
        Console.WriteLine("After Dispose GetStream: " + (stream.GetStream() == null ? "null" : "bytes"));
        Console.WriteLine("After Dispose GetStreamLength: " + stream.GetStreamLength());

        var binary = new BinaryStreamObject(Encoding.ASCII.GetBytes("raw bytes"));
        binary.Commit();
        Console.WriteLine("BinaryStreamObject FilterType: " + binary.FilterType);
        Console.WriteLine("BinaryStreamObject has a dictionary: " + (binary.Dictionary != null));
    }
}
