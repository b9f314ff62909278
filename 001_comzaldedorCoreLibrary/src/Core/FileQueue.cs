/*
 * Holds one file queue record as public fields that callers set directly after construction.
 */
using System;

namespace com.zaldedor.CoreLibrary.Core
{
    public  class FileQueue
    {
        public int queue_id;
        public int file_size;
        public String file_name;
        public String file_path;
        public int status;
        public int number_chunk;
        public DateTime createddate;
        public DateTime modifydate;
        public String filequeue;
        public String center_name;





        /// <summary>
        /// Assigns nothing, so numbers start at zero, strings at null and dates at
        /// DateTime.MinValue.
        /// </summary>
        public FileQueue()
        {
        }

    }
}
