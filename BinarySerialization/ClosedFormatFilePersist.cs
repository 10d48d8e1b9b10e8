/*
 * Tracks the name, unsaved-change flag and new-document flag of a document that is loaded or saved
 * in a single step, and raises a change event for each of the three. FromFile and ToFile pass the
 * reading and writing to Deserialize.FromFile and Serialize.ToFile, which open and close the file
 * within the call. On success they record the name and clear both flags. The protected setters are
 * the only code that changes the three private fields, so subclasses must use them to keep
 * listeners informed.
 */
using System;
using System.Runtime.Serialization.Formatters.Binary;

namespace BinarySerialization
{
  /// <summary>
  /// This object is used to provide the ability to persist a file to disk.
  /// </summary>
  public class ClosedFormatFilePersist
  {
    #region " Private Members "
    private string mFileName;
    private bool mIsDirty = false;
    private bool mIsNew = true;
    #endregion

    #region " Public Properties "
    public string FileName
    {
      get { return mFileName; }
    }
    public bool IsNew
    {
      get { return mIsNew; }
    }
    public bool IsDirty
    {
      get { return mIsDirty; }
    }
    #endregion

    #region " IsNewChangedEvent "
    public delegate void IsNewChangedEventHandler(object sender, System.EventArgs e);
    private IsNewChangedEventHandler IsNewChangedEvent;
    public event IsNewChangedEventHandler IsNewChanged
    {
      // Synchronized locks on this instance, so concurrent add and remove calls cannot lose a
      // handler while the delegate list is rebuilt.
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      add
      {
        IsNewChangedEvent = (IsNewChangedEventHandler)System.Delegate.Combine(IsNewChangedEvent, value);
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      remove
      {
        IsNewChangedEvent = (IsNewChangedEventHandler)System.Delegate.Remove(IsNewChangedEvent, value);
      }
    }
    #endregion

    public ClosedFormatFilePersist()
    {
    }

    #region " IsDirtyChangedEvent "
    public delegate void IsDirtyChangedEventHandler(object sender, System.EventArgs e);
    private IsDirtyChangedEventHandler IsDirtyChangedEvent;
    public event IsDirtyChangedEventHandler IsDirtyChanged
    {
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      add
      {
        IsDirtyChangedEvent = (IsDirtyChangedEventHandler)System.Delegate.Combine(IsDirtyChangedEvent, value);
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      remove
      {
        IsDirtyChangedEvent = (IsDirtyChangedEventHandler)System.Delegate.Remove(IsDirtyChangedEvent, value);
      }
    }
    #endregion

    #region " FileNameChangedEvent "
    public delegate void FileNameChangedEventHandler(object sender, System.EventArgs e);
    private FileNameChangedEventHandler FileNameChangedEvent;
    public event FileNameChangedEventHandler FileNameChanged
    {
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      add
      {
        FileNameChangedEvent = (FileNameChangedEventHandler)System.Delegate.Combine(FileNameChangedEvent, value);
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      remove
      {
        FileNameChangedEvent = (FileNameChangedEventHandler)System.Delegate.Remove(FileNameChangedEvent, value);
      }
    }
    #endregion

    #region " Methods "
    protected void SetFileName(string fileName)
    {
      // The false argument selects a case-sensitive binary comparison, so a name that differs only
      // in letter case still counts as a change and raises FileNameChanged.
      if (Microsoft.VisualBasic.CompilerServices.StringType.StrCmp(FileName, fileName, false) != 0)
      {
        mFileName = fileName;

        if (FileNameChangedEvent != null)
          FileNameChangedEvent(this, new System.EventArgs());
      }
    }

    protected void SetIsNew(bool isNew)
    {
      // The event is raised only when the value actually flips, so setting the same value twice is
      // silent.
      if (IsNew != isNew)
      {
        mIsNew = isNew;

        if (IsNewChangedEvent != null)
          IsNewChangedEvent(this, new System.EventArgs());
      }
    }

    protected void SetIsDirty(bool isDirty)
    {
      if (IsDirty != isDirty)
      {
        mIsDirty = isDirty;

        if (IsDirtyChangedEvent != null)
          IsDirtyChangedEvent(this, new System.EventArgs());
      }
    }

    public void Dirty()
    {
      // Only the first call after a load, a save or NewFile raises IsDirtyChanged, because later
      // calls find the flag already set.
      SetIsDirty(true);
    }

    public void NewFile()
    {
      // Events fire here in the order name, IsNew, IsDirty, while FromFile and ToFile clear
      // IsDirty before IsNew.
      SetFileName("");
      SetIsNew(true);
      SetIsDirty(false);
    }

    public object FromFile(string fileName)
    {
      try
      {
        // A failure here throws before any setter runs, so the name and both flags keep their
        // previous values.
        object obj = Deserialize.FromFile(fileName);

        SetFileName(fileName);
        SetIsDirty(false);
        SetIsNew(false);
        return obj;
      }
      catch (System.Exception ex)
      {
        // On failure the caught exception is returned as the result, so a caller must check
        // whether the returned object is an Exception before treating it as loaded data.
        return ex;
      }
    }

    public System.Exception ToFile(string fileName, object obj)
    {
      try
      {
        // This returns null on success and the caught exception otherwise. Serialize.ToFile opens
        // with FileMode.Create, so an existing file is replaced.
        Serialize.ToFile(fileName, obj);

        SetFileName(fileName);
        SetIsDirty(false);
        SetIsNew(false);
        return null;
      }
      catch (System.Exception ex)
      {
        return ex;
      }
    }
    #endregion
  }
}
