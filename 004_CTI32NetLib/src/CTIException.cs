using System;

namespace CTI32NetLib
{
    /// <summary>
    /// This exception is specifically for hangup conditions in non-connect calls 
    /// These conditions should be handled gracefully - and will be distinguished from CTIExceptions
    /// </summary>
    public class HangupException : ApplicationException
    {
        /// <summary>
        /// Exception constructor
        /// Sets the help link string to a default value and sets the source 
        /// property of the exception object to CTI32 .NET Library
        /// </summary>
        /// <param name="Message"></param>
        public HangupException(string Message) : base(Message)
        {
            // HelpLink normally holds a URL or URN; here it carries plain text instead, so any
            // handler that tries to open it as a link will fail.
            this.HelpLink = "See CTI32 Documentation or call (555) 010-0199"; // Set default help link
            // Source is overwritten after base construction, so handlers see the library name
            // rather than the default assembly name.
            this.Source = "CTI32 .NET Library";
        }
    }

    /// <summary>
    /// CTI exception derived from .NET 'Application' Exception
    /// handled for our app using a try/catch construct
    /// </summary>
    public class CTIException : ApplicationException
    {
        /// <summary>
        /// Exception constructor
        /// Sets the help link string to a default value and sets the source 
        /// property of the exception object to CTI32 .NET Library
        /// </summary>
        /// <param name="Message"></param>
        public CTIException(string Message) : base(Message)
        {
            // This duplicates HangupException's defaults; a change to the help text or support
            // number must be made in both constructors.
            this.HelpLink = "See CTI32 Documentation or call (555) 010-0199"; // Set default help link
            this.Source = "CTI32 .NET Library";
        }
    }
}
