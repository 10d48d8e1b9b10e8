using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;


namespace BinarySerialization
{
  /// <summary>
  /// This object is used to deserialize user objects from disk.
  /// </summary>
  internal sealed class Deserialize
  {
    /// <summary>
    /// The types the seed files hold, as "type, assembly"; a file holding any other type is refused.
    /// </summary>
    private static readonly string[] mTypes = {
      "System.Collections.ArrayList, mscorlib", "System.Drawing.Bitmap, System.Drawing",
      "System.Drawing.Icon, System.Drawing", "System.Drawing.Size, System.Drawing",
      "TaldeTo.DFDiagramSeedList, TaldeTo", "TaldeTo.DFDiagramSeed, TaldeTo",
      "TaldeTo.DFReportSeedList, TaldeTo", "TaldeTo.DFReportSeed, TaldeTo" };

    private sealed class Binder : SerializationBinder
    {
      public override System.Type BindToType(string assemblyName, string typeName)
      {
        if (System.Array.IndexOf(mTypes, typeName + ", " + new System.Reflection.AssemblyName(assemblyName).Name) < 0)
          throw new SerializationException("The file holds a type it may not hold: " + typeName);
        return null;
      }
    }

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
      System.IO.FileStream fs = new System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read);
      object obj;
      StreamingContext c = new StreamingContext(StreamingContextStates.Persistence);
      BinaryFormatter b = new BinaryFormatter(null, c);
      b.Binder = new Binder();
      try
      {
        obj = b.Deserialize(fs);
        fs.Flush();
      }
      finally
      {
        fs.Close();
      }
      return obj;
    }
  }
}
