/*
 * Keeps one FileStream open between calls so a document can be written back to the same file
 * repeatedly. It also tracks a three-valued file state (no file, new file, open) and an
 * unsaved-change flag, each with its own change event. FromFile and ToFile(obj, fileName) close
 * any open stream, then open the named file and record its FileInfo. ToFile(obj) rewrites the
 * whole stream with BinaryFormatter. SetState and SetIsDirty are the only code that changes the
 * state and the flag, and they raise events only on real changes.
 */
using System;
using System.Runtime.Serialization.Formatters.Binary;

namespace BinarySerialization
{
  /// <summary>
  /// This object is used to provide the ability to persist a file to disk.
  /// </summary>
  public class OpenFormatFilePersist
  {
    #region " Private Members "
    /// <summary>
    /// Stays open from FromFile or ToFile(obj, fileName) until the next of those calls, or NewFile,
    /// CloseFile or Dispose. ToFile(obj) writes through it, so it must be open at that point.
    /// </summary>
    private System.IO.FileStream mFileStream;
    private System.IO.FileInfo mFileInfo;
    private IOpenFormatFilePersist.FileStates mFileState = IOpenFormatFilePersist.FileStates.NoFile;
    private bool mIsDirty = false;
    #endregion

    #region " Public Properties "
    public System.IO.FileInfo FileInfo
    {
      get { return mFileInfo; }
    }
    public IOpenFormatFilePersist.FileStates FileState
    {
      get { return mFileState; }
    }
    public bool IsDirty
    {
      get { return mIsDirty; }
    }
    #endregion

    #region " FileStateChangedEvent "
    public delegate void FileStateChangedEventHandler(object sender, FileStateChangedEventArgs e);
    private FileStateChangedEventHandler FileStateChangedEvent;
    public event FileStateChangedEventHandler FileStateChanged
    {
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      add
      {
        FileStateChangedEvent = (FileStateChangedEventHandler)System.Delegate.Combine(FileStateChangedEvent, value);
      }
      [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
      remove
      {
        FileStateChangedEvent = (FileStateChangedEventHandler)System.Delegate.Remove(FileStateChangedEvent, value);
      }
    }
    #endregion

    #region "IsDirtyChangedEvent"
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

    #region " Methods "
    protected void SetState(IOpenFormatFilePersist.FileStates fileState)
    {
      if (FileState != fileState)
      {
        // Built before mFileState is overwritten so PreviousFileState holds the old value. For
        // example, FromFile while Open raises Open to NoFile, then NoFile to Open.
        FileStateChangedEventArgs e = new FileStateChangedEventArgs(fileState, mFileState);
        mFileState = fileState;

        if (FileStateChangedEvent != null)
          FileStateChangedEvent(this, e);
      }
    }

    protected void SetIsDirty(bool isDirty)
    {
      if (isDirty != IsDirty)
      {
        mIsDirty = isDirty;

        if (IsDirtyChangedEvent != null)
          IsDirtyChangedEvent(this, new System.EventArgs());
      }
    }

    public void Dirty()
    {
      SetIsDirty(true);
    }

    public bool NewFile()
    {
      // Close the file first if it is open

      if (FileState == IOpenFormatFilePersist.FileStates.Open)
        mFileStream.Close();

      // Clear the last properties.

      mFileInfo = null;
      // The dirty flag is cleared before the state changes, so FileStateChanged handlers already
      // see IsDirty as false.
      SetIsDirty(false);
      SetState(IOpenFormatFilePersist.FileStates.NewFile);
      return true;
    }

    public object FromFile(string fileName)
    {
      // If we currently have an open file then close it.
      if (FileState == IOpenFormatFilePersist.FileStates.Open)
      {
        mFileStream.Close();
        SetState(IOpenFormatFilePersist.FileStates.NoFile);
      }

      // Open the new file given.

      mFileStream = new System.IO.FileStream(fileName, System.IO.FileMode.Open);
      mFileStream.Flush();
      mFileInfo = new System.IO.FileInfo(fileName);

      // Set the last properties.

      SetIsDirty(false);
      SetState(IOpenFormatFilePersist.FileStates.Open);

      // No object is read from the stream. The result is always null, and the file stays open for
      // a later ToFile(obj).
      return null;
    }

    public bool ToFile(object obj)
    {
      BinaryFormatter f = new BinaryFormatter();
      // Truncating to zero also moves the position back to the start, so a shorter new payload
      // leaves none of the old bytes at the end.
      mFileStream.SetLength(0);
      f.Serialize(mFileStream, obj);

      mFileStream.Flush();
      SetIsDirty(false);
      // When reached from ToFile(obj, fileName), this is the step that moves the state from NoFile
      // or NewFile to Open.
      SetState(IOpenFormatFilePersist.FileStates.Open);
      return true;
    }

    public bool ToFile(object obj, string fileName)
    {
      // If we currently have an open file then close it.
      if (FileState == IOpenFormatFilePersist.FileStates.Open)
      {
        mFileStream.Close();
        SetState(IOpenFormatFilePersist.FileStates.NoFile);
      }
      // FileMode.Create makes a new file or truncates an existing one, and the stream stays open
      // after the write.
      mFileStream = new System.IO.FileStream(fileName, System.IO.FileMode.Create);
      mFileInfo = new System.IO.FileInfo(fileName);
      return ToFile(obj);
    }

    public bool CloseFile()
    {
      // Close the file first if it is open

      if (FileState == IOpenFormatFilePersist.FileStates.Open)
      {
        mFileStream.Close();
        SetState(IOpenFormatFilePersist.FileStates.NoFile);
      }

      // Clear all the fields used.

      mFileInfo = null;
      mFileStream = null;

      // Set the last properties.

      SetIsDirty(false);
      // This second call covers the NewFile state, which has no stream to close. When the file was
      // Open, the earlier call already moved it to NoFile, so this one raises nothing.
      SetState(IOpenFormatFilePersist.FileStates.NoFile);

      return true;
    }

    public void Dispose()
    {
      // Close the file first if it is open

      if (FileState == IOpenFormatFilePersist.FileStates.Open)
        mFileStream.Close();
      // Only the stream is closed. The state, the flag and FileInfo keep their values, and no
      // events are raised.
      GC.SuppressFinalize(this);
    }
    #endregion

    public OpenFormatFilePersist()
    {
    }
  }
}
