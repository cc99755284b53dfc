// Stand-in for SLR.SmartAccModule.SharedClass.SmartAccErrMsgList (the maker's shared library),
// written from i-Mall's callers: a list of error messages that the program adds to, counts,
// shows as one text and clears.
using System;
using System.Collections.Generic;

namespace SLR.SmartAccModule.SharedClass
{
    public class SmartAccErrMsgList
    {
        private readonly List<string> messages = new List<string>();

        public void Add(string message)
        {
            messages.Add(message);
        }

        public int Count
        {
            get { return messages.Count; }
        }

        // All messages, one to a line, in the order they were added.
        public string Text
        {
            get { return string.Join(Environment.NewLine, messages); }
        }

        public void Clear()
        {
            messages.Clear();
        }
    }
}
