-- PMS layouts that Config_PMS loads by brand (read through the OleDb stand-in into SQLite).
-- operazione: 1 check-in, 2 check-out, 4 message. separator: 1 separated layout, 0 fixed length.
-- Separated positions are 1-based fields; fixed-length positions are 0-based columns.
CREATE TABLE brand_name (id INTEGER PRIMARY KEY, brand TEXT NOT NULL);
CREATE TABLE parsing_operations (id_brand INTEGER, operazione INTEGER, text_separator TEXT, pre_pars TEXT,
  position_room_number INTEGER, position_guest_name INTEGER, position_last_name INTEGER, position_language INTEGER,
  position_text_add INTEGER, position_text_msg INTEGER, separator INTEGER);
INSERT INTO brand_name VALUES (1, 'Generic separated'), (2, 'Generic fixed length');
INSERT INTO parsing_operations VALUES
  (1, 1, ';', 'GI', 2, 3, 4, 5, 0, 0, 1),
  (1, 2, ';', 'GO', 2, 0, 0, 0, 0, 0, 1),
  (1, 4, ';', 'XM', 0, 0, 0, 0, 2, 3, 1),
  (2, 1, ' ', 'GI', 2, 6, 21, 36, 0, 0, 0),
  (2, 2, ' ', 'GO', 2, 0, 0, 0, 0, 0, 0),
  (2, 4, ' ', 'XM', 0, 0, 0, 0, 2, 6, 0);
