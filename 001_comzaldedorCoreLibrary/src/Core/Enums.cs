namespace com.zaldedor.CoreLibrary.Core
{
    /// <summary>
    /// It contains the enums
    /// </summary>
    public class Enums
    {
        /// <summary>
        /// Inform the log types
        /// </summary>
        public enum LogType { Error = 0, Info, Warning };
        /// <summary>
        /// Inform the level of exceptions
        /// </summary>
        public enum levelof_exception { Fetal = 0, Critical, Information };

        /// <summary>
        /// inform the status of queue
        /// </summary>
        public enum QueueStatus
        {
            /// <summary>
            /// Order defines the stored integer values 0 to 4; inserting or reordering members
            /// changes what existing rows mean.
            /// </summary>
            NEW = 0, UNDERPREPROCESS, PREPROCESSCOMPLETED
            , UNDERUPLOADINGPROCESS, UPLOADINGPROCESSCOMPLETED
        };
        /// <summary>
        ///  inform the status of chuank
        /// </summary>
        public enum ChunkStatus { NEW = 0, UNDERUPLOADINGPROCESS, UPLOADEDCOMPLETED }

        /// <summary>
        /// inform the request type
        /// </summary>
        public enum RequestType { FILEQUEUE = 0, CHUNKFILE }

        /// <summary>
        /// inform the decision of popup
        /// </summary>
        public enum ConfirmMessageResult { Rename = 0, Replace, Cancle };
    }
}
