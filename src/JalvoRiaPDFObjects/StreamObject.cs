using System;
using System.Collections.Generic;

namespace JalvoRia.PDF.Objects
{
    public class StreamObject : PDFObject
    {
		// Memory stream that contains the decoded objects
		protected System.IO.MemoryStream m_MemoryStream;

        public enum_FilterType FilterType
        {
			get
			{
                return m_FilterType;
			}
			set
			{
                m_FilterType = value;
			}
		}

        public enum enum_FilterType
        {
            Raw,
            Flate,
            DCTDecode
        }

		protected enum_FilterType m_FilterType = enum_FilterType.Flate;

        
		public StreamObject() {
            m_MemoryStream = new System.IO.MemoryStream();
            Dictionary = new DictionaryObject();
        }
        
       
		public virtual byte[] GetStream()
		{
			if (m_MemoryStream == null) 
				return null;
			
            // GetBuffer returns the whole backing array, which can be longer than the written
            // data; only the first GetStreamLength() bytes are content.
            return m_MemoryStream.GetBuffer();
		}

		public virtual int GetStreamLength()
		{
			if (m_MemoryStream == null)
				return 0;
		
			// The cast assumes content stays under 2 GB.
			return (int)m_MemoryStream.Length;
		}

		/// <summary>
		/// Dispose the memory buffer. I didnt add a finalizer, because it should be safe to rely on the disposer
		/// </summary>
		public override void Dispose()
		{
			if (m_MemoryStream != null)
				m_MemoryStream.Close();
			// Nulling makes GetStream and GetStreamLength return null and 0 afterwards.
			m_MemoryStream = null;
		}

        public override void Commit()
        {
			// Length must be set after all content is written; it fails once Dispose has nulled
			// the stream.
			Dictionary["Length"] = m_MemoryStream.Length;
        }
	}
    
}
