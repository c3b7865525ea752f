/*
 * Internal exception ClientInfo throws when a value needed for signing is missing.
 */
using System;

namespace PelnoVan
{
    class MissingValueException : Exception
    {
        public MissingValueException(String Message)
            : base(Message)
        {
        }
    }
}
