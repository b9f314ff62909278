/*
 * Plain data records with public fields: one describes a chunk file of an upload queue entry with
 * its status and order, and one describes a CPDF record with its sync and send dates.
 */
using System;

namespace com.zaldedor.CoreLibrary.Core
{
    public class ChunkFiles
    {
        public int chunk_id;
        public int queue_id;
        public string file_name;
        public string file_path;
        public int status;
        public int chunkorder;
        public DateTime createddate;
        public DateTime modifydate;
    };

    public class SOV_CPDF
    {
        public int cpdf_id;
        public string cpdf_full_filename;
        public int form_type_id;
        public int sync_status;
        public DateTime created_date;
        public DateTime sent_date;
        public DateTime sent_confirm_date;
        public string center_name;

    }
}
