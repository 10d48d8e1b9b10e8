namespace BinarySerialization
{
  // This object is used to store arguments for the FileStateChanged event.
  public class FileStateChangedEventArgs
  {
    public readonly IOpenFormatFilePersist.FileStates CurrentFileState;
    public readonly IOpenFormatFilePersist.FileStates PreviousFileState;

    public FileStateChangedEventArgs(IOpenFormatFilePersist.FileStates currentFileState, IOpenFormatFilePersist.FileStates previousFileState)
    {
      CurrentFileState = currentFileState;
      PreviousFileState = previousFileState;
    }
  }
}
