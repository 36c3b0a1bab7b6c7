using System.Collections.Generic;

namespace JalvoRia.PDF.Objects
{
    /// <summary>
    /// A PDF dictionary: values kept under their key names, such as "Length".
    /// </summary>
    public class DictionaryObject : Dictionary<string, object>
    {
    }
}
