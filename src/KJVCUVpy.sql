-- The program's database, made into KJVCUVpy.mdb (a SQLite file) beside the program at build time.
-- VerseID is book * 1000000 + chapter * 1000 + verse; Verse is the CUV in traditional characters,
-- VerseS the same in simplified ones, VersePY one tone-numbered pinyin token per character of Verse.
CREATE TABLE CUVPY (
    VerseID INTEGER PRIMARY KEY,
    Verse TEXT NOT NULL DEFAULT '',
    VerseS TEXT NOT NULL DEFAULT '',
    VersePY TEXT NOT NULL DEFAULT '',
    KJV TEXT NOT NULL DEFAULT ''
);

-- The saved queries DBTier runs with EXECUTE, their parameters named as DBTier names them.
CREATE TABLE SavedQueries (
    Name TEXT PRIMARY KEY,
    SQL TEXT NOT NULL
);
INSERT INTO SavedQueries (Name, SQL) VALUES ('procVersesAddItem', 'INSERT INTO CUVPY (VerseID, Verse, VersePY) VALUES (@VNbr, @Verse, @VersePY)');
INSERT INTO SavedQueries (Name, SQL) VALUES ('procUpdateVerse', 'UPDATE CUVPY SET Verse = @inVerse WHERE VerseID = @inVerseID');
INSERT INTO SavedQueries (Name, SQL) VALUES ('procUpdateVersePY', 'UPDATE CUVPY SET VersePY = @inVersePY WHERE VerseID = @inVerseID');
INSERT INTO SavedQueries (Name, SQL) VALUES ('procVersesDeleteItem', 'DELETE FROM CUVPY WHERE VerseID = @inProductID');

INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (1001001, '起初，神創造天地。', '起初，神创造天地。', 'qi3 chu1 , shen2 chuang4 zao4 tian1 di4 . ', 'In the beginning God created the heaven and the earth.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (1001002, '地是空虛混沌，淵面黑暗；神的靈運行在水面上。', '地是空虚混沌，渊面黑暗；神的灵运行在水面上。', 'di4 shi4 kong1 xu1 hun4 dun4 , yuan1 mian4 hei1 an4 ; shen2 de5 ling2 yun4 xing2 zai4 shui3 mian4 shang4 . ', 'And the earth was without form, and void; and darkness was upon the face of the deep. And the Spirit of God moved upon the face of the waters.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (1001003, '神說：「要有光」，就有了光。', '神说：「要有光」，就有了光。', 'shen2 shuo1 : " yao4 you3 guang1 " , jiu4 you3 le5 guang1 . ', 'And God said, Let there be light: and there was light.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (1001004, '神看光是好的，就把光暗分開了。', '神看光是好的，就把光暗分开了。', 'shen2 kan4 guang1 shi4 hao3 de5 , jiu4 ba3 guang1 an4 fen1 kai1 le5 . ', 'And God saw the light, that it was good: and God divided the light from the darkness.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (1001005, '神稱光為「晝」，稱暗為「夜」。有晚上，有早晨，這是頭一日。', '神称光为「昼」，称暗为「夜」。有晚上，有早晨，这是头一日。', 'shen2 cheng1 guang1 wei2 " zhou4 " , cheng1 an4 wei2 " ye4 " . you3 wan3 shang4 , you3 zao3 chen2 , zhe4 shi4 tou2 yi1 ri4 . ', 'And God called the light Day, and the darkness he called Night. And the evening and the morning were the first day.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (1002001, '天地萬物都造齊了。', '天地万物都造齐了。', 'tian1 di4 wan4 wu4 dou1 zao4 qi2 le5 . ', 'Thus the heavens and the earth were finished, and all the host of them.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (1002002, '到第七日，神造物的工已經完畢，就在第七日歇了他一切的工，安息了。', '到第七日，神造物的工已经完毕，就在第七日歇了他一切的工，安息了。', 'dao4 di4 qi1 ri4 , shen2 zao4 wu4 de5 gong1 yi3 jing1 wan2 bi4 , jiu4 zai4 di4 qi1 ri4 xie1 le5 ta1 yi1 qie4 de5 gong1 , an1 xi1 le5 . ', 'And on the seventh day God ended his work which he had made; and he rested on the seventh day from all his work which he had made.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (1002003, '神賜福給第七日，定為聖日；因為在這日，神歇了他一切創造的工，就安息了。', '神赐福给第七日，定为圣日；因为在这日，神歇了他一切创造的工，就安息了。', 'shen2 ci4 fu2 gei3 di4 qi1 ri4 , ding4 wei2 sheng4 ri4 ; yin1 wei4 zai4 zhe4 ri4 , shen2 xie1 le5 ta1 yi1 qie4 chuang4 zao4 de5 gong1 , jiu4 an1 xi1 le5 . ', 'And God blessed the seventh day, and sanctified it: because that in it he had rested from all his work which God created and made.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (19023001, '耶和華是我的牧者，我必不致缺乏。', '耶和华是我的牧者，我必不致缺乏。', 'ye1 he2 hua2 shi4 wo3 de5 mu4 zhe3 , wo3 bi4 bu4 zhi4 que1 fa2 . ', 'The LORD is my shepherd; I shall not want.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (19023002, '他使我躺臥在青草地上，領我在可安歇的水邊。', '他使我躺卧在青草地上，领我在可安歇的水边。', 'ta1 shi3 wo3 tang3 wo4 zai4 qing1 cao3 di4 shang4 , ling3 wo3 zai4 ke3 an1 xie1 de5 shui3 bian1 . ', 'He maketh me to lie down in green pastures: he leadeth me beside the still waters.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (19023003, '他使我的靈魂甦醒，為自己的名引導我走義路。', '他使我的灵魂苏醒，为自己的名引导我走义路。', 'ta1 shi3 wo3 de5 ling2 hun2 su1 xing3 , wei4 zi4 ji3 de5 ming2 yin3 dao3 wo3 zou3 yi4 lu4 . ', 'He restoreth my soul: he leadeth me in the paths of righteousness for his name''s sake.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (19023004, '我雖然行過死蔭的幽谷，也不怕遭害，因為你與我同在；你的杖，你的竿，都安慰我。', '我虽然行过死荫的幽谷，也不怕遭害，因为你与我同在；你的杖，你的竿，都安慰我。', 'wo3 sui1 ran2 xing2 guo4 si3 yin4 de5 you1 gu3 , ye3 bu4 pa4 zao1 hai4 , yin1 wei4 ni3 yu3 wo3 tong2 zai4 ; ni3 de5 zhang4 , ni3 de5 gan1 , dou1 an1 wei4 wo3 . ', 'Yea, though I walk through the valley of the shadow of death, I will fear no evil: for thou art with me; thy rod and thy staff they comfort me.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (19023005, '在我敵人面前，你為我擺設筵席；你用油膏了我的頭，使我的福杯滿溢。', '在我敌人面前，你为我摆设筵席；你用油膏了我的头，使我的福杯满溢。', 'zai4 wo3 di2 ren2 mian4 qian2 , ni3 wei4 wo3 bai3 she4 yan2 xi2 ; ni3 yong4 you2 gao1 le5 wo3 de5 tou2 , shi3 wo3 de5 fu2 bei1 man3 yi4 . ', 'Thou preparest a table before me in the presence of mine enemies: thou anointest my head with oil; my cup runneth over.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (19023006, '我一生一世必有恩惠慈愛隨著我；我且要住在耶和華的殿中，直到永遠。', '我一生一世必有恩惠慈爱随著我；我且要住在耶和华的殿中，直到永远。', 'wo3 yi1 sheng1 yi1 shi4 bi4 you3 en1 hui4 ci2 ai4 sui2 zhe5 wo3 ; wo3 qie3 yao4 zhu4 zai4 ye1 he2 hua2 de5 dian4 zhong1 , zhi2 dao4 yong3 yuan3 . ', 'Surely goodness and mercy shall follow me all the days of my life: and I will dwell in the house of the LORD for ever.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (43003016, '神愛世人，甚至將他的獨生子賜給他們，叫一切信他的，不至滅亡，反得永生。', '神爱世人，甚至将他的独生子赐给他们，叫一切信他的，不至灭亡，反得永生。', 'shen2 ai4 shi4 ren2 , shen4 zhi4 jiang1 ta1 de5 du2 sheng1 zi3 ci4 gei3 ta1 men5 , jiao4 yi1 qie4 xin4 ta1 de5 , bu4 zhi4 mie4 wang2 , fan3 de2 yong3 sheng1 . ', 'For God so loved the world, that he gave his only begotten Son, that whosoever believeth in him should not perish, but have everlasting life.');
INSERT INTO CUVPY (VerseID, Verse, VerseS, VersePY, KJV) VALUES (43003017, '因為神差他的兒子降世，不是要定世人的罪，乃是要叫世人因他得救。', '因为神差他的儿子降世，不是要定世人的罪，乃是要叫世人因他得救。', 'yin1 wei4 shen2 chai1 ta1 de5 er2 zi3 jiang4 shi4 , bu4 shi4 yao4 ding4 shi4 ren2 de5 zui4 , nai3 shi4 yao4 jiao4 shi4 ren2 yin1 ta1 de2 jiu4 . ', 'For God sent not his Son into the world to condemn the world; but that the world through him might be saved.');
