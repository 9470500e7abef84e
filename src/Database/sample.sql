-- A few rows for a first start (start.sh loads them with the schema): sign in as user U1 of
-- hospital H1 at store counter MS.
INSERT INTO hospital VALUES ('H1', 'City Hospital'), ('H2', 'North Clinic');
INSERT INTO hospital_settings VALUES ('H1', true);
INSERT INTO outlet VALUES ('MS', 'Main Store', 'S', 'H1'), ('W1', 'Ward 1', 'O', 'H1'), ('SS', 'Sub Store', 'S', 'H2');
INSERT INTO item VALUES ('PCM500', 'Paracetamol 500mg'), ('NS500', 'Normal Saline 500ml');
INSERT INTO store_param VALUES ('MS', 'H1', 7);
INSERT INTO user_menu_right VALUES ('H1', 'U1', 'PS', 'ALLOW_CANCEL_PENDING_REQUESTION');
INSERT INTO store_request (sr_no, srd_date, mhc_code, ouc_code, src_counter, src_request, srd_priority, remark)
VALUES ('SR/1', now() - interval '1 day', 'H1', 'W1', 'MS', 'Nurse Mary', 'H', 'For the night shift'),
       ('SR/2', now(), 'H2', 'SS', 'MS', 'Store keeper', 'N', '');
INSERT INTO store_request_item (src_slno, itc_code, srn_qty, srn_sanqty, srn_remark)
SELECT src_slno, 'PCM500', 100, 100, 'urgent' FROM store_request WHERE sr_no = 'SR/1'
UNION ALL SELECT src_slno, 'NS500', 20, 0, '' FROM store_request WHERE sr_no = 'SR/1'
UNION ALL SELECT src_slno, 'NS500', 10, 4, '' FROM store_request WHERE sr_no = 'SR/2';
