using System;

namespace JalvoRia.PDF.Objects
{
    /// <summary>
    /// Base of the PDF objects: an optional dictionary, a value, and the steps that finish and
    /// release an object.
    /// </summary>
    public abstract class PDFObject : IDisposable
    {
        // The object's dictionary; null for an object that has none.
        public DictionaryObject Dictionary { get; set; }

        // The object's value, such as the raw bytes of a binary stream.
        protected object m_Value;

        /// <summary>
        /// Brings the dictionary up to date with the value once all content is written.
        /// </summary>
        public virtual void Commit()
        {  }

        public virtual void Dispose()
        {  }
    }
}
