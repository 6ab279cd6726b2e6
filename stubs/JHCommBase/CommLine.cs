// Stands in for JH.CommBase's CommLine: a line-oriented exchange over the serial line (send a
// request, receive the answer up to the terminator). The answer comes from the file standing for
// the line (see CommBase). Only the members the program uses.
using System;
using System.Text;

namespace JH.CommBase
{
    public abstract class CommLine : CommBase
    {
        /// <summary>The line's settings: the character that ends an answer and those dropped from it.</summary>
        public class CommLineSettings : CommBaseSettings
        {
            public ASCII rxTerminator = ASCII.CR;
            public ASCII[] rxFilter;
            public int rxStringBufferSize = 256;
            public int transactTimeout = 500;
        }

        ASCII rxTerminator = ASCII.CR;
        ASCII[] rxFilter;
        int rxStringBufferSize = 256;

        /// <summary>Takes the terminator, filter and buffer size of the settings.</summary>
        protected void Setup(CommLineSettings s)
        {
            rxTerminator = s.rxTerminator;
            rxFilter = s.rxFilter;
            rxStringBufferSize = s.rxStringBufferSize;
        }

        /// <summary>
        /// Sends the request and returns the answer: the line's text up to the terminator (not
        /// included), without the filtered characters, at most the buffer's size.
        /// </summary>
        protected string Transact(string toSend)
        {
            string text = ReadLine();
            var answer = new StringBuilder();
            foreach (char c in text)
            {
                if (c == (char)rxTerminator) break;
                if (rxFilter != null && Array.IndexOf(rxFilter, (ASCII)c) >= 0) continue;
                if (answer.Length >= rxStringBufferSize) break;
                answer.Append(c);
            }
            return answer.ToString();
        }
    }
}
