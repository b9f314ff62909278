-- 001_comzaldedorCoreLibrary: the upload queue, its chunks and the register of merged files, with
-- the stored procedures CommonFunction calls (parameters named as its SqlParameters, without @;
-- @p_rvalue answers 'inserted' / 'updated').
CREATE TABLE IF NOT EXISTS file_upload_queue (
  queue_id INT AUTO_INCREMENT PRIMARY KEY,
  file_size INT, file_name VARCHAR(260), file_path VARCHAR(500), number_chunk INT, status INT,
  createddate DATETIME DEFAULT CURRENT_TIMESTAMP, modifydate DATETIME NULL, center_name VARCHAR(100));
CREATE TABLE IF NOT EXISTS chunk_files (
  chunk_id INT AUTO_INCREMENT PRIMARY KEY,
  queue_id INT, file_name VARCHAR(260), file_path VARCHAR(500), status INT, chunkorder INT, data LONGTEXT NULL,
  createddate DATETIME DEFAULT CURRENT_TIMESTAMP, modifydate DATETIME NULL);
CREATE TABLE IF NOT EXISTS crtb_sov (
  cpdf_id INT AUTO_INCREMENT PRIMARY KEY,
  cpdf_full_filename VARCHAR(500), form_type_id INT, sync_status INT,
  created_date DATETIME DEFAULT CURRENT_TIMESTAMP, sent_date DATETIME NULL, sent_confirm_date DATETIME NULL, center_name VARCHAR(100));

DELIMITER //
CREATE OR REPLACE PROCEDURE dulsp_file_upload_queue_insert(p_file_size INT, p_file_path VARCHAR(500), p_file_name VARCHAR(260),
  p_number_chunk INT, p_status INT, INOUT p_queue_id INT, p_center_name VARCHAR(100), INOUT p_rvalue VARCHAR(100))
BEGIN
  INSERT INTO file_upload_queue (file_size, file_path, file_name, number_chunk, status, center_name)
  VALUES (p_file_size, p_file_path, p_file_name, p_number_chunk, p_status, p_center_name);
  SET p_queue_id = LAST_INSERT_ID(), p_rvalue = 'inserted';
END //
CREATE OR REPLACE PROCEDURE dulsp_file_upload_queue_update(p_queue_id INT, p_status INT, INOUT p_rvalue VARCHAR(100))
BEGIN
  UPDATE file_upload_queue SET status = p_status, modifydate = NOW() WHERE queue_id = p_queue_id;
  IF EXISTS (SELECT 1 FROM file_upload_queue WHERE queue_id = p_queue_id) THEN SET p_rvalue = 'updated'; END IF;
END //
CREATE OR REPLACE PROCEDURE dulsp_file_upload_queue_update_numchunk(p_queue_id INT, p_number_chunk INT, INOUT p_rvalue VARCHAR(100))
BEGIN
  UPDATE file_upload_queue SET number_chunk = p_number_chunk, modifydate = NOW() WHERE queue_id = p_queue_id;
  IF EXISTS (SELECT 1 FROM file_upload_queue WHERE queue_id = p_queue_id) THEN SET p_rvalue = 'updated'; END IF;
END //
CREATE OR REPLACE PROCEDURE dulsp_file_upload_queue_select_individual(p_queue_id INT)
  SELECT queue_id, file_size, file_name, file_path, number_chunk, status, createddate, modifydate, center_name
  FROM file_upload_queue WHERE queue_id = p_queue_id //
-- The queues the service still works on: those under the uploading process.
CREATE OR REPLACE PROCEDURE dulsp_file_upload_queue_select_ForService()
  SELECT queue_id, file_size, file_name, file_path, number_chunk, status, createddate, modifydate, center_name
  FROM file_upload_queue WHERE status = 3 ORDER BY queue_id //
CREATE OR REPLACE PROCEDURE dulsp_file_upload_queue_select(p_status INT)
  SELECT queue_id, file_size, file_name, file_path, number_chunk, status, createddate, modifydate, center_name
  FROM file_upload_queue WHERE status = p_status ORDER BY queue_id //
CREATE OR REPLACE PROCEDURE dulsp_file_upload_queue_notstatus(p_status INT)
  SELECT queue_id, file_size, file_name, file_path, number_chunk, status, createddate, modifydate, center_name
  FROM file_upload_queue WHERE status <> p_status ORDER BY queue_id //

-- Called with three parameter sets (with or without the id back, or with the chunk's data only).
CREATE OR REPLACE PROCEDURE dulsp_chunk_files_insert(p_queue_id INT, p_file_path VARCHAR(500), p_file_name VARCHAR(260),
  p_chunkorder INT, p_status INT, INOUT p_rvalue VARCHAR(100), INOUT p_chunk_id INT, p_data LONGTEXT)
BEGIN
  INSERT INTO chunk_files (queue_id, file_path, file_name, chunkorder, status, data)
  VALUES (p_queue_id, p_file_path, p_file_name, p_chunkorder, p_status, p_data);
  SET p_chunk_id = LAST_INSERT_ID(), p_rvalue = 'inserted';
END //
CREATE OR REPLACE PROCEDURE dulsp_chunk_files_Update(p_chunk_id INT, p_status INT, INOUT p_rvalue VARCHAR(100))
BEGIN
  UPDATE chunk_files SET status = p_status, modifydate = NOW() WHERE chunk_id = p_chunk_id;
  IF EXISTS (SELECT 1 FROM chunk_files WHERE chunk_id = p_chunk_id) THEN SET p_rvalue = 'updated'; END IF;
END //
CREATE OR REPLACE PROCEDURE dulsp_chunk_files_select_queueid(p_queue_id INT)
  SELECT chunk_id, queue_id, file_name, file_path, status, createddate, modifydate, chunkorder
  FROM chunk_files WHERE queue_id = p_queue_id ORDER BY chunkorder, chunk_id //
CREATE OR REPLACE PROCEDURE dulsp_chunk_files_select_Individual(p_chunk_id INT)
  SELECT chunk_id, queue_id, file_name, file_path, status, createddate, modifydate, chunkorder
  FROM chunk_files WHERE chunk_id = p_chunk_id //
CREATE OR REPLACE PROCEDURE dulsp_chunk_files_select_queueid_status(p_queue_id INT, p_status INT)
  SELECT chunk_id, queue_id, file_name, file_path, status, createddate, modifydate, chunkorder
  FROM chunk_files WHERE queue_id = p_queue_id AND status = p_status ORDER BY chunkorder, chunk_id //
CREATE OR REPLACE PROCEDURE dulsp_chunk_files_select_forService(p_status INT, p_queue_id INT)
  SELECT chunk_id, queue_id, file_name, file_path, status, createddate, modifydate, chunkorder
  FROM chunk_files WHERE queue_id = p_queue_id AND status = p_status ORDER BY chunkorder, chunk_id //
CREATE OR REPLACE PROCEDURE dulsp_chunk_files_select(p_status INT)
  SELECT chunk_id, queue_id, file_name, file_path, status, createddate, modifydate, chunkorder
  FROM chunk_files WHERE status = p_status ORDER BY queue_id, chunkorder, chunk_id //
-- count = 1 when the queue has all its chunks (number_chunk of them) and every one has p_status.
CREATE OR REPLACE PROCEDURE ddlsp_isuploadcompleted(p_queue_id INT, p_status INT)
  SELECT IF(COUNT(*) > 0 AND SUM(c.status <> p_status) = 0 AND COUNT(*) >= MAX(q.number_chunk), 1, 0) AS `count`
  FROM chunk_files c JOIN file_upload_queue q ON q.queue_id = c.queue_id WHERE c.queue_id = p_queue_id //
CREATE OR REPLACE PROCEDURE dulsp_isfileexists(p_file_name VARCHAR(260), INOUT p_rvalue BIT)
  SET p_rvalue = EXISTS (SELECT 1 FROM file_upload_queue WHERE file_name = p_file_name) //
CREATE OR REPLACE PROCEDURE ssp_insert_crtb_sov(p_cpdf_full_filename VARCHAR(500), p_form_type_id INT, p_status INT,
  p_center_name VARCHAR(100), INOUT p_rvalue VARCHAR(100))
BEGIN
  INSERT INTO crtb_sov (cpdf_full_filename, form_type_id, sync_status, center_name)
  VALUES (p_cpdf_full_filename, p_form_type_id, p_status, p_center_name);
  SET p_rvalue = 'inserted';
END //
DELIMITER ;
