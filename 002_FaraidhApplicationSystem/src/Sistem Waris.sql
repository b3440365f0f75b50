-- The database "Sistem Waris": schema and rows. The OLE DB stand-in creates "Sistem Waris.mdb"
-- from this script when the program opens it and the file does not exist yet.
CREATE TABLE Heirs (HeirsID INT PRIMARY KEY, HeirsName TEXT NOT NULL UNIQUE, InitValue TEXT NOT NULL);
CREATE TABLE Dalil (DalilID INT PRIMARY KEY, DalilTitle TEXT, DalilTafsirText TEXT, FileName TEXT);
CREATE TABLE Mazhab (MazhabID INT PRIMARY KEY, MazhabName TEXT NOT NULL);
CREATE TABLE [Case] (CaseID INT PRIMARY KEY, CaseName TEXT);
CREATE TABLE SubCase (SubCaseID INT PRIMARY KEY, SubCaseName TEXT, CaseID INT,
    MazhabID INT NOT NULL DEFAULT 1, IsAllowRudd YESNO NOT NULL DEFAULT 1, IsAllowRuddToSpouse YESNO NOT NULL DEFAULT 0);
CREATE TABLE SubCaseDetail (SubCaseID INT, HeirsID INT, Amount INT, PRIMARY KEY (SubCaseID, HeirsID));

-- HeirsID is the Tag of the heir's box in the family tree; 0 is the bequest and 29 the treasury.
-- InitValue -1/1 marks a share still to be worked out.
INSERT INTO Heirs VALUES (-3, 'Kakek dari ibu dan diatasnya', '0/1');
INSERT INTO Heirs VALUES (-2, 'Kakek dari ibu', '0/1');
INSERT INTO Heirs VALUES (0, 'Wasiat', '0/1');
INSERT INTO Heirs VALUES (1, 'Anak laki - laki', '-1/1');
INSERT INTO Heirs VALUES (2, 'Anak perempuan', '-1/1');
INSERT INTO Heirs VALUES (3, 'Cucu laki-laki dari anak laki-laki', '-1/1');
INSERT INTO Heirs VALUES (4, 'Cucu perempuan dari anak laki-laki', '-1/1');
INSERT INTO Heirs VALUES (5, 'Cicit laki-laki dan dibawahnya', '-1/1');
INSERT INTO Heirs VALUES (6, 'Suami', '-1/1');
INSERT INTO Heirs VALUES (7, 'Istri', '-1/1');
INSERT INTO Heirs VALUES (8, 'Ayah', '-1/1');
INSERT INTO Heirs VALUES (9, 'Ibu', '-1/1');
INSERT INTO Heirs VALUES (10, 'Kakek dari ayah', '-1/1');
INSERT INTO Heirs VALUES (11, 'Nenek dari ayah', '-1/1');
INSERT INTO Heirs VALUES (12, 'Nenek dari ibu', '-1/1');
INSERT INTO Heirs VALUES (13, 'Kakek dari ayah dan diatasnya', '-1/1');
INSERT INTO Heirs VALUES (14, 'Nenek dari ayah dan diatasnya', '-1/1');
INSERT INTO Heirs VALUES (15, 'Nenek dari ibu dan diatasnya', '-1/1');
INSERT INTO Heirs VALUES (16, 'Saudara laki - laki seayah seibu', '-1/1');
INSERT INTO Heirs VALUES (17, 'Saudara perempuan seayah seibu', '-1/1');
INSERT INTO Heirs VALUES (18, 'Saudara laki - laki seayah', '-1/1');
INSERT INTO Heirs VALUES (19, 'Saudara perempuan seayah', '-1/1');
INSERT INTO Heirs VALUES (20, 'Saudara laki - laki / perempuan seibu', '-1/1');
INSERT INTO Heirs VALUES (21, 'Anak laki - laki dari saudara laki - laki seayah seibu', '-1/1');
INSERT INTO Heirs VALUES (22, 'Anak laki - laki dari saudara laki - laki seayah', '-1/1');
INSERT INTO Heirs VALUES (23, 'Saudara laki - laki ayah yang seayah seibu', '-1/1');
INSERT INTO Heirs VALUES (24, 'Saudara laki - laki ayah yang seayah', '-1/1');
INSERT INTO Heirs VALUES (25, 'Anak laki - laki dari saudara laki - laki ayah yang seayah seibu', '-1/1');
INSERT INTO Heirs VALUES (26, 'Anak laki - laki dari saudara laki - laki ayah yang seayah', '-1/1');
INSERT INTO Heirs VALUES (27, 'Mu''tiq / Mu''tiqah / Wala''', '-1/1');
INSERT INTO Heirs VALUES (28, 'Kerabat ibu yang lain', '-1/1');
INSERT INTO Heirs VALUES (29, 'Baitul Maal', '0/1');

INSERT INTO Mazhab VALUES (1, 'Tanpa Mazhab');
INSERT INTO Mazhab VALUES (2, 'Hanafi');
INSERT INTO Mazhab VALUES (3, 'Maliki');
INSERT INTO Mazhab VALUES (4, 'Syafii');
INSERT INTO Mazhab VALUES (5, 'Hambali');
INSERT INTO Mazhab VALUES (6, 'Hukum Mesir');

INSERT INTO Dalil VALUES (2, 'Hadits riwayat Abu Dawud: saudara laki-laki ibu adalah ahli waris bagi yang tidak mempunyai ahli waris',
    'Kerabat dari pihak ibu (dzawil arham) mewarisi sisa harta bila tidak ada ahli waris dengan bagian tertentu maupun ashobah yang menghabiskannya.', '');
INSERT INTO Dalil VALUES (3, 'QS An-Nisa (4) ayat 11: bagian anak',
    'Allah mensyariatkan bagian anak laki-laki sama dengan bagian dua anak perempuan. Jika anak itu semuanya perempuan lebih dari dua, bagian mereka dua pertiga harta; jika hanya seorang, ia memperoleh separuh harta.', '');
INSERT INTO Dalil VALUES (4, 'Ijma'' sahabat: cucu dari anak laki-laki menempati kedudukan anak',
    'Bila tidak ada anak, cucu dari anak laki-laki (dan keturunan laki-laki di bawahnya) mewarisi seperti anak: yang laki-laki menjadi ashobah, yang perempuan mendapat bagian seperti anak perempuan.', '');
INSERT INTO Dalil VALUES (12, 'Hadits riwayat Bukhari dan Muslim dari Ibnu Abbas: berikan bagian kepada yang berhak, sisanya untuk laki-laki yang terdekat',
    'Setelah ahli waris dengan bagian tertentu (ashabul furudh) menerima bagiannya, sisa harta diberikan kepada kerabat laki-laki yang paling dekat hubungannya dengan pewaris (ashobah).', '');
INSERT INTO Dalil VALUES (14, 'QS An-Nisa (4) ayat 12: bagian suami',
    'Suami memperoleh separuh harta yang ditinggalkan istri bila istri tidak mempunyai anak; bila istri mempunyai anak, suami memperoleh seperempat.', '');
INSERT INTO Dalil VALUES (15, 'QS An-Nisa (4) ayat 12: bagian istri',
    'Istri memperoleh seperempat harta yang ditinggalkan suami bila suami tidak mempunyai anak; bila suami mempunyai anak, istri memperoleh seperdelapan.', '');
INSERT INTO Dalil VALUES (16, 'QS An-Nisa (4) ayat 11: bagian ibu dan bapak',
    'Ibu dan bapak masing-masing memperoleh seperenam bila pewaris mempunyai anak. Bila pewaris tidak mempunyai anak dan diwarisi ibu bapaknya, ibu memperoleh sepertiga; bila pewaris mempunyai beberapa saudara, ibu memperoleh seperenam.', '');
INSERT INTO Dalil VALUES (18, 'Ijma'' sahabat: kakek dari ayah menempati kedudukan ayah',
    'Bila ayah tidak ada, kakek dari ayah (dan yang di atasnya dalam garis laki-laki) mewarisi seperti ayah: seperenam bila ada keturunan, dan sisa harta sebagai ashobah.', '');
INSERT INTO Dalil VALUES (20, 'Hadits riwayat Abu Dawud dan At-Tirmidzi: Rasulullah memberi nenek seperenam',
    'Nenek memperoleh seperenam harta bila tidak ada ibu. Bila ada dua nenek yang sederajat, keduanya berbagi seperenam itu (keputusan Khalifah Abu Bakar dan Umar).', '');
INSERT INTO Dalil VALUES (21, 'QS An-Nisa (4) ayat 176: bagian saudara',
    'Seorang saudara perempuan memperoleh separuh harta bila pewaris tidak mempunyai anak; dua saudara perempuan atau lebih memperoleh dua pertiga. Bila ahli waris terdiri atas saudara laki-laki dan perempuan, bagian seorang laki-laki sama dengan bagian dua perempuan.', '');
INSERT INTO Dalil VALUES (22, 'QS An-Nisa (4) ayat 12: bagian saudara seibu (kalalah)',
    'Bila pewaris tidak meninggalkan ayah dan anak, seorang saudara seibu memperoleh seperenam; bila lebih dari seorang, mereka bersekutu dalam sepertiga.', '');
INSERT INTO Dalil VALUES (26, 'Hadits riwayat Bukhari dari Ibnu Mas''ud: anak perempuan dan cucu perempuan',
    'Bila ada seorang anak perempuan, ia memperoleh separuh harta dan cucu perempuan dari anak laki-laki memperoleh seperenam untuk menggenapi dua pertiga; sisanya untuk ashobah.', '');
