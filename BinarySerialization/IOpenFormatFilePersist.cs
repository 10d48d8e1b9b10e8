using System;
using System.Runtime.Serialization.Formatters.Binary;


namespace BinarySerialization
{
  public interface IOpenFormatFilePersist
  {
    // This interface is used to build an object that handles persisting 
    // an data source object in a disk file.
    #region " Properties"
    bool IsDirty { get; }
    System.IO.FileInfo FileInfo { get; }
    FileStates FileState { get; }
    #endregion

    #region " Methods "
    bool NewFile();
    bool FromFile(string fileName);
    bool ToFile();
    bool ToFile(string fileName);
    bool CloseFile();
    // Note this is not a safe call, user created objects
    // implementing this interface must be sure to handle
    // the lifetime of objects descending from them.
    void Dispose();
    void Finalize();
    #endregion

    #region " Open File State "
    // This enum describes possible states of the object
    // data.
    enum FileStates
    {
      NoFile,
      NewFile,
      Open
    }
    public delegate void FileStateChangedEventHandler(object sender, FileStateChangedEventArgs e);
    event FileStateChangedEventHandler FileStateChanged;
    #endregion

    #region " Dirty State "
    public delegate void IsDirtyChangedEventHandler(object sender, System.EventArgs e);
    event IsDirtyChangedEventHandler IsDirtyChanged;
    #endregion
  }
}
