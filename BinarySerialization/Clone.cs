using System.Runtime.Serialization.Formatters.Binary;


namespace BinarySerialization
{
  /// <summary>
  /// This object is used to clone user objects.
  /// </summary>
  internal sealed class Clone
  {
    private Clone()
    {
    }

    /// <summary>
    /// This method creates a clone of a user object passed to it.
    /// </summary>
    /// <param name="obj">Represents the user object to clone.</param>
    /// <returns>Returns the cloned user object.</returns>
    internal static object CloneObject(object obj)
    {
      System.IO.MemoryStream ms = new System.IO.MemoryStream();
      BinaryFormatter f = new BinaryFormatter();
      object copy;

      f.Serialize(ms, obj);
      ms.Seek(0L, System.IO.SeekOrigin.Begin);
      copy = f.Deserialize(ms);
      ms.Close();
      return copy;
    }
  }
}
