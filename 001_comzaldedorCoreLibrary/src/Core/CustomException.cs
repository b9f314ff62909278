/*
 * Defines an application exception that carries a custom message, a severity level and a log type
 * alongside a wrapped exception.
 */
using System;
namespace com.zaldedor.CoreLibrary.Core
{
    public class CustomException : System.ApplicationException
    {
        public string CustomMessage { get; set; }

        Enums.levelof_exception exceptionlevel;
        Exception innerexception;
        Enums.LogType logtype;

        public CustomException()
            : base()
        {

        }

        /// <summary>
        /// The level, log type and wrapped exception stay in private fields, and nothing is passed
        /// to the base constructor.
        /// </summary>
        public CustomException(Enums.levelof_exception exceptionlevel, Enums.LogType logtype, System.Exception exception, string CustomeMessage)
        {
            this.exceptionlevel = exceptionlevel;
            this.logtype = logtype;
            this.innerexception = exception;
            this.CustomMessage = CustomeMessage;
        }
    }
}
