/*
 * Result envelope: result 1 marks success, 0 marks failure with message; data starts null.
 */
using System;

namespace velveRia.Clases
{
    public class Reply
    {
        public int result { get; set; }

        public Object data { get; set; }

        public string message { get; set; }

        public Reply() {
            this.result = 0;
            this.message = "";
        }
    }
}
