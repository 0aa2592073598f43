-- The dictionary: the schema that the program's SQL uses and a small sample. The build makes
-- the SQLite file "data" beside the program from it. Words compare without regard to case.
CREATE TABLE tbl_word_english(id INTEGER PRIMARY KEY, word TEXT COLLATE NOCASE, parentid INTEGER DEFAULT 0);
CREATE TABLE tbl_word_khmer(id INTEGER PRIMARY KEY, word TEXT, word_u TEXT);
CREATE TABLE tbl_word_english_khmer(idek INTEGER PRIMARY KEY, word_eng_id INTEGER, word_kh_id INTEGER, type TEXT NOT NULL, detail TEXT);
CREATE TABLE tbl_word_recent(word TEXT COLLATE NOCASE, ordernum INTEGER, wordid INTEGER);
CREATE TABLE tbl_word_favorite(word TEXT COLLATE NOCASE, wordid INTEGER);
INSERT INTO tbl_word_english VALUES (1,'asset',0),(2,'bank',0),(3,'bank account',2),(4,'bank rate',2),(5,'capital',0),
  (6,'debt',0),(7,'earnings',0),(8,'GDP',0),(9,'income',0),(10,'owner''s equity',0);
INSERT INTO tbl_word_khmer VALUES
  (1,'ទ្រព្យសកម្ម','60336098604260386098604160476016604060986040'),
  (2,'ធនាគារ','603460356070601860706042'),
  (3,'ដាក់ប្រាក់','6026607060166091603660986042607060166091'),
  (4,'គណនីធនាគារ','6018603060356072603460356070601860706042'),
  (5,'អត្រាការប្រាក់ធនាគារ','60506031609860426070601660706042603660986042607060166091603460356070601860706042'),
  (6,'ដើមទុន','602660786040603360756035'),
  (7,'បំណុល','60366086603060756043'),
  (8,'ប្រាក់ចំណូល','60366098604260706016609160216086603060766043'),
  (9,'មូលធនម្ចាស់','60406076604360346035604060986021607060476091'),
  (10,'ផលិតផលក្នុងស្រុកសរុប','60376043607160316037604360166098603560756020604760986042607560166047604260756036');
INSERT INTO tbl_word_english_khmer VALUES (1,1,1,'n.',NULL),(2,2,2,'n.',NULL),(3,2,3,'v.',NULL),(4,3,4,'n.',NULL),
  (5,4,5,'n.',NULL),(6,5,6,'n.',NULL),(7,5,NULL,'n.','ទ្រព្យសម្បត្តិប្រើក្នុងផលិតកម្ម'),(8,6,7,'n.','ប្រាក់ដែលជំពាក់'),
  (9,7,8,'n.',NULL),(10,9,8,'n.',NULL),(11,10,9,'n.',NULL),(12,8,10,'n.',NULL);
