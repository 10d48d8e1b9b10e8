using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;


namespace BinarySerialization
{
  /// <summary>
  /// This object is used to deserialize user objects from disk.
  /// </summary>
  internal sealed class Deserialize
  {
    private Deserialize()
    {
    }

    /// <summary>
    /// This method deserializes a file from disk to be an user object.
    /// </summary>
    /// <param name="fileName">Represents the file name.</param>
    /// <returns>Returns the user object.</returns>
    internal static object FromFile(string fileName)
    {
      System.IO.FileStream fs = new System.IO.FileStream(fileName, System.IO.FileMode.Open);
      object obj;
      StreamingContext c = new StreamingContext(StreamingContextStates.Persistence);
      BinaryFormatter b = new BinaryFormatter(null, c);
      obj = b.Deserialize(fs);
      fs.Flush();
      fs.Close();
      return obj;
    }
  }
}
