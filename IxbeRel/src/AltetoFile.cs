/*
 * Holds a single file location string, empty until assigned.
 */
namespace IxbeRel
{
    public class AltetoFile
    {
        public string FileLocation { get { return _fileLocation; } set { _fileLocation = value; } }

        private string _fileLocation = string.Empty;
    }
}
