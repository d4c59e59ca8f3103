/*
 * Groups messages in a string-keyed dictionary alongside two counts; the counts are set on their
 * own, and nothing keeps totalSize in step with the dictionary's size.
 */
using System.Collections.Generic;

namespace IxbeRel
{
    public class GVMessageContainer
    {
        private Dictionary<string, GVMessage> _messages = new Dictionary<string, GVMessage>();
        private int _totalSize = 0;
        private int _resultsPerPage = 0;

        public GVMessageContainer()
        {
        }

        public Dictionary<string, GVMessage> messages { get { return _messages; } set { _messages = value; } }
        public int totalSize { get { return _totalSize; } set { _totalSize = value; } }
        public int resultsPerPage { get { return _resultsPerPage; } set { _resultsPerPage = value; } }
    }
}
