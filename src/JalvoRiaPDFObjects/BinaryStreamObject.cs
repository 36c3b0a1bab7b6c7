/*
 * Holds raw bytes as a stream object with no filter and no dictionary.
 */
using System.Collections.Generic;

namespace JalvoRia.PDF.Objects
{
    public class BinaryStreamObject : StreamObject
    {
        // Always has no compression, there are no dictionary
        public BinaryStreamObject() {
            m_FilterType = enum_FilterType.Raw;
			Dictionary = null;
        }
        public BinaryStreamObject(byte[] bytes)
            : this() {
            m_Value = bytes;
        }


        /// <summary>
        /// Empty, because the base Commit writes Length into Dictionary, which is null here.
        /// </summary>
        public override void Commit()
        {  }
    }
}
