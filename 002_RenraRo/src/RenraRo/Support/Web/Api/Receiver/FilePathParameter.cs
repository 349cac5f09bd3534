namespace RenraRo.Support.Web.Api.Receiver
{
    /// <summary>
    /// The object id for File/FilePath, sent under the name that ctrFilePath uses for it.
    /// </summary>
    public class FilePathParameter<T>
    {
        public FilePathParameter(T value)
        {
            ObjectId = value;
        }

        public T ObjectId { get; set; }
    }
}
