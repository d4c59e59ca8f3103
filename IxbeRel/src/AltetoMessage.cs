/*
 * Plain data holder for one message: the six string fields default to empty, while the audio byte
 * array starts as null, so callers must check it before reading its length.
 */
namespace IxbeRel
{
    public class AltetoMessage
    {
        public string mId { get { return _mId; } set { _mId = value; } }
        public string mDate { get { return _mDate; } set { _mDate = value; } }
        public string mType { get { return _mType; } set { _mType = value; } }
        public string mFrom { get { return _mFrom; } set { _mFrom = value; } }
        public string mTo { get { return _mTo; } set { _mTo = value; } }
        public string mData { get { return _mData; } set { _mData = value; } }
        public byte[] mAudio { get { return _mAudio; } set { _mAudio = value; } }

        private string _mId = string.Empty;
        private string _mDate = string.Empty;
        private string _mType = string.Empty;
        private string _mFrom = string.Empty;
        private string _mTo = string.Empty;
        private string _mData = string.Empty;
        /// <summary>
        /// Unlike the string fields, audio has no empty default, so a message built without audio
        /// keeps null here.
        /// </summary>
        private byte[] _mAudio = null;

        public AltetoMessage()
        {

        }
    }
}
