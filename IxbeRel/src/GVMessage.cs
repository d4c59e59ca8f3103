/*
 * Mutable record for one message: string fields start empty, flags start false, type starts at
 * zero and labels start as an empty list. Every property is a plain get and set over its backing
 * field with no checks, so any of them can be set to null after construction.
 */
using System.Collections.Generic;

namespace IxbeRel
{
    // Google Voice message
    public class GVMessage
    {
        private string _id = string.Empty;
        private string _phoneNumber = string.Empty;
        private string _displayNumber = string.Empty;
        private string _startTime = string.Empty;
        private string _displayStartDateTime = string.Empty;
        private string _displayStartTime = string.Empty;
        private string _relativeStartTime = string.Empty;
        private string _note = string.Empty;
        private bool _isRead = false;
        private bool _isSpam = false;
        private bool _isTrash = false;
        private bool _star = false;
        /// <summary>
        /// The getter returns this same list instance, so adding to labels from outside changes the
        /// message; the setter swaps in another list, which may be null.
        /// </summary>
        private List<string> _labels = new List<string>();
        /// <summary>
        /// A plain int that defaults to 0; nothing here checks or limits its range.
        /// </summary>
        private int _type = 0;
        private string _children = string.Empty;

        /// <summary>
        /// The empty constructor relies on the field initializers above for all defaults.
        /// </summary>
        public GVMessage()
        {
        }

        public string id { get { return _id; } set { _id = value; } }
        public string phoneNumber { get { return _phoneNumber; } set { _phoneNumber = value; } }
        public string displayNumber { get { return _displayNumber; } set { _displayNumber = value; } }
        public string startTime { get { return _startTime; } set { _startTime = value; } }
        public string displayStartDateTime { get { return _displayStartDateTime; } set { _displayStartDateTime = value; } }
        public string displayStartTime { get { return _displayStartTime; } set { _displayStartTime = value; } }
        public string relativeStartTime { get { return _relativeStartTime; } set { _relativeStartTime = value; } }
        public string note { get { return _note; } set { _note = value; } }
        public bool isRead { get { return _isRead; } set { _isRead = value; } }
        public bool isSpam { get { return _isSpam; } set { _isSpam = value; } }
        public bool isTrash { get { return _isTrash; } set { _isTrash = value; } }
        public bool star { get { return _star; } set { _star = value; } }
        public List<string> labels { get { return _labels; } set { _labels = value; } }
        public int type { get { return _type; } set { _type = value; } }
        public string children { get { return _children; } set { _children = value; } }
    }
}
