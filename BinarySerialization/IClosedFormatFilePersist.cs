using System;
using System.Runtime.Serialization.Formatters.Binary;


namespace BinarySerialization
{
  public interface IClosedFormatFilePersist
  {
    // This interface is used to build an object that handles persisting 
    // an data source object in a disk file.
    string FileName { get; }
    bool IsDirty { get; }
    bool IsNew { get; }

    #region " Closed Format  "

    public delegate void IsNewChangedEventHandler(object sender, System.EventArgs e);
    event IsNewChangedEventHandler IsNewChanged;

    public delegate void IsDirtyChangedEventHandler(object sender, System.EventArgs e);
    event IsDirtyChangedEventHandler IsDirtyChanged;

    public delegate void FileNameChangedEventHandler(object sender, System.EventArgs e);
    event FileNameChangedEventHandler FileNameChanged;

    void NewFile();

    System.Exception FromFile(string fileName);
    System.Exception ToFile(string fileName);
    #endregion
  }
}
