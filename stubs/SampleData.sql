-- Sample master data, which other modules of the hospital application keep:
-- a few groups, their sub groups, and the option master.
INSERT INTO PF_GROUP (GR_CODE, GRC_DESC) VALUES (1, 'Admission'), (2, 'Nursing Care'), (3, 'Discharge');
INSERT INTO PF_SUBGROUP (SG_CODE, GR_CODE, SGC_DESC) VALUES
    (1, 1, 'Front Office'), (2, 1, 'Waiting Time'),
    (3, 2, 'Ward'), (4, 2, 'Attention'),
    (5, 3, 'Billing'), (6, 3, 'Instructions');
INSERT INTO PF_OPTIONS (PFOP_SLNO, PFC_OPTION) VALUES
    (1, 'Courtesy of the staff'), (2, 'Time taken to admit'), (3, 'Cleanliness of the room'),
    (4, 'Response to the call bell'), (5, 'Clarity of the bill'), (6, 'Explanation of medicines');
