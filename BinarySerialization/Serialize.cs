using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;

namespace BinarySerialization
{
  /// <summary>
  /// This object is used to serialize user objects to disk.
  /// </summary>
  internal sealed class Serialize
  {
    private Serialize()
    {
    }

    /// <summary>
    /// This method serializes a user object to a file.
    /// </summary>
    /// <param name="fileName">Represents the file name.</param>
    /// <param name="obj">Represents the user object.</param>
    internal static void ToFile(string fileName, object obj)
    {
      System.IO.FileStream fs = new System.IO.FileStream(fileName, System.IO.FileMode.Create);
      StreamingContext c = new StreamingContext(StreamingContextStates.Persistence);
      BinaryFormatter b = new BinaryFormatter(null, c);
      try
      {
        b.Serialize(fs, obj);
        fs.Flush();
      }
      finally
      {
        fs.Close();
      }
    }
  }
}
