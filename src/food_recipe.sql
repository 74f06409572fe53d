-- food_recipe.mdb as SQLite: the tables and columns the program's SQL uses, and the reference
-- rows it cannot run without. Recipes and menus are entered through the program.
-- DOUBLE, INTEGER and TEXT give back Double, Int64 and String; dates are 'yyyy-MM-dd' text.

CREATE TABLE recipe (recipe_code INTEGER, recipe_name TEXT, person INTEGER, project TEXT,
  recipe_type INTEGER); -- 1 main dish, 2 dessert, 3 fruit, 4 drink
CREATE TABLE recipe_composition (recipe_code INTEGER, code TEXT, thai_name TEXT, amount_oth TEXT,
  unit_oth TEXT, amount_gm DOUBLE);
CREATE TABLE recipe_prep (pdate TEXT, recipe_code INTEGER);
CREATE TABLE recipe_week (recipe_name TEXT, fdate TEXT);
CREATE TABLE recipe100 (recipe_code INTEGER, recipe_name TEXT, Cal DOUBLE, Prot DOUBLE, Fat DOUBLE,
  Carb DOUBLE, Na DOUBLE, K DOUBLE, Ca DOUBLE, Mg DOUBLE, P DOUBLE, Fe DOUBLE, Cu DOUBLE, Mn DOUBLE,
  Zn DOUBLE, Co DOUBLE, B1 DOUBLE, Moist DOUBLE, Ash DOUBLE, Fiber DOUBLE, choles DOUBLE, Se DOUBLE,
  Iodine DOUBLE, VitA DOUBLE, VitC DOUBLE, VitB2 DOUBLE, each DOUBLE, recipe_type INTEGER);

-- One food a row: price uprice for uamount units of unit, ugram grams per uamount units, eatratio
-- the edible percentage; the *_org columns keep the unit first stored. Nutrients per 100 g
-- edible portion (kcal, g, mg; Se, Iodine and VitA in micrograms).
CREATE TABLE Syvitor_food (ID INTEGER PRIMARY KEY, code TEXT, thai_name TEXT, ingradient INTEGER,
  unit TEXT, uprice DOUBLE, uamount DOUBLE, ugram DOUBLE, eatratio DOUBLE, unit_org TEXT,
  ugram_org DOUBLE, uamnt_org DOUBLE, Cal DOUBLE, Prot DOUBLE, Fat DOUBLE, Carb DOUBLE, Na DOUBLE,
  K DOUBLE, Ca DOUBLE, Mg DOUBLE, P DOUBLE, Fe DOUBLE, Cu DOUBLE, Mn DOUBLE, Zn DOUBLE, Co DOUBLE,
  B1 DOUBLE, Moist DOUBLE, Ash DOUBLE, Fiber DOUBLE, choles DOUBLE, Se DOUBLE, Iodine DOUBLE,
  VitA DOUBLE, VitC DOUBLE, VitB2 DOUBLE);
INSERT INTO Syvitor_food VALUES
(1,'A001','ข้าวสารเจ้า',1,'กิโลกรัม',30,1,1000,100,'กิโลกรัม',1000,1,
  355,6.4,0.4,80.2,5,76,8,23,96,0.8,0.2,1.1,1.1,0,0.07,12.6,0.4,0.6,0,15,0,0,0,0.03),
(2,'B001','ไข่ไก่',1,'ฟอง',4,1,60,88,'ฟอง',60,1,
  155,12.6,10.6,1.1,124,126,50,12,198,1.8,0.07,0.03,1.1,0,0.07,75.8,0.9,0,372,31,50,140,0,0.46),
(3,'C001','เนื้อหมู',1,'กิโลกรัม',140,1,1000,100,'กิโลกรัม',1000,1,
  143,21,6,0,60,350,6,24,200,0.9,0.08,0.01,2.4,0,0.9,72,1,0,65,30,2,2,0,0.25),
(4,'C002','เนื้ออกไก่',1,'กิโลกรัม',90,1,1000,100,'กิโลกรัม',1000,1,
  120,22.5,2.6,0,45,370,5,28,210,0.4,0.04,0.01,0.7,0,0.07,74,1,0,73,22,1,9,0,0.09),
(5,'C003','กุ้งขาว',1,'ขีด',35,1,100,60,'ขีด',100,1,
  90,18.8,1.2,0.9,150,260,60,35,200,0.5,0.3,0.03,1.3,0,0.03,78,1.4,0,150,38,35,0,0,0.03),
(6,'D001','ผักคะน้า',1,'กิโลกรัม',40,1,1000,78,'กิโลกรัม',1000,1,
  28,3,0.4,4.4,20,270,245,19,56,1.4,0.05,0.3,0.4,0,0.09,90,1.2,2.5,0,0.9,0,460,147,0.13),
(7,'D002','กะหล่ำปลี',1,'กิโลกรัม',25,1,1000,85,'กิโลกรัม',1000,1,
  25,1.3,0.1,5.8,18,170,40,12,26,0.5,0.02,0.16,0.2,0,0.06,92,0.6,2.5,0,0.3,1,5,37,0.04),
(8,'D003','ฟักทอง',1,'กิโลกรัม',30,1,1000,80,'กิโลกรัม',1000,1,
  34,1,0.1,8,1,340,21,12,44,0.8,0.13,0.13,0.3,0,0.05,90,0.8,0.5,0,0.3,0,426,9,0.11),
(9,'E001','กล้วยน้ำว้า',1,'ผล',2,1,80,70,'ผล',80,1,
  110,1.1,0.3,26,1,358,5,27,22,0.3,0.08,0.27,0.15,0,0.03,71,0.8,2,0,1,0,3,8,0.07),
(10,'F001','นมสด',1,'กล่อง',10,1,200,100,'กล่อง',200,1,
  62,3.2,3.3,4.8,43,150,113,10,84,0.03,0.01,0,0.4,0,0.04,88,0.7,0,10,3.7,20,46,0,0.17),
(11,'G001','น้ำตาลทราย',1,'กิโลกรัม',24,1,1000,100,'กิโลกรัม',1000,1,
  387,0,0,99.9,1,2,1,0,0,0.05,0.01,0,0.01,0,0,0.02,0.01,0,0,0.6,0,0,0,0.02),
(12,'G002','น้ำมันพืช',1,'ลิตร',55,1,920,100,'ลิตร',920,1,
  884,0,100,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0,0);

-- Household and buying units with their grams: ugram grams for uamount units.
CREATE TABLE Food_unit (n_unit TEXT, ugram DOUBLE, uamount DOUBLE);
INSERT INTO Food_unit VALUES ('กิโลกรัม',1000,1),('ขีด',100,1),('กรัม',1,1),('ช้อนชา',5,1),
  ('ช้อนโต๊ะ',15,1),('ทัพพี',60,1),('ถ้วยตวง',240,1),('ฟอง',60,1),('ผล',80,1),('กล่อง',200,1),
  ('ลิตร',1000,1);

-- Read in row order, no ORDER BY: the amount per diner that earns one point, 1% of the daily
-- allowance of a child of 6-8 years. Rows: energy, protein, fat, fibre, vitamin A, B1, B2,
-- vitamin C, calcium, iron, iodine, zinc.
CREATE TABLE food_mark (nmark DOUBLE);
INSERT INTO food_mark VALUES (14),(0.28),(0.47),(0.14),(5),(0.006),(0.006),(0.4),(8),(0.081),
  (1.2),(0.045);

-- Read in row order, no ORDER BY: the school lunch's share (40%) of the daily allowance of a
-- child of 6-8 years. Rows: energy, protein, fat, carbohydrate, fibre, vitamin A, B1, B2,
-- vitamin C, calcium, iron, iodine, sodium, zinc.
CREATE TABLE food_RDA (nmark DOUBLE);
INSERT INTO food_RDA VALUES (560),(11.2),(18.7),(77),(5.6),(200),(0.24),(0.24),(16),(320),(3.2),
  (48),(380),(1.8);
