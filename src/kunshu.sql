-- Schema of kunshu.db, with a few sample master rows: replace them with the real master list.
CREATE TABLE M_category (
  category_id INTEGER PRIMARY KEY,
  category_name TEXT NOT NULL,
  delete_flg INTEGER NOT NULL DEFAULT 0
);
CREATE TABLE M_Item (
  item_id INTEGER PRIMARY KEY,
  category_id INTEGER NOT NULL,
  item_name TEXT NOT NULL,
  make_flg INTEGER NOT NULL DEFAULT 0,
  delete_flg INTEGER NOT NULL DEFAULT 0
);
CREATE TABLE M_Recipe (
  recipe_id INTEGER PRIMARY KEY,
  item_id INTEGER NOT NULL,
  item_num INTEGER NOT NULL,
  delete_flg INTEGER NOT NULL DEFAULT 0
);
CREATE TABLE M_Material (
  recipe_id INTEGER NOT NULL,
  material_id INTEGER NOT NULL,
  material_cost INTEGER NOT NULL,
  delete_flg INTEGER NOT NULL DEFAULT 0
);
CREATE TABLE T_SaveData (
  save_id INTEGER PRIMARY KEY,
  save_name TEXT NOT NULL,
  item_id INTEGER,
  item_name TEXT,
  item_num INTEGER,
  item_set INTEGER,
  item_setnum INTEGER,
  item_numsum INTEGER,
  delete_flg INTEGER NOT NULL DEFAULT 0,
  regist_date TEXT,
  delete_date TEXT
);

INSERT INTO M_category VALUES (1, '武器', 0), (2, '防具', 0), (3, '素材', 0), (4, '廃止品', 1);
INSERT INTO M_Item VALUES
  (1, 1, '鉄の剣', 1, 0),
  (2, 1, '鋼の剣', 1, 0),
  (3, 2, '革の盾', 1, 0),
  (4, 3, '鉄インゴット', 1, 0),
  (5, 3, '鉄鉱石', 0, 0),
  (6, 3, '木材', 0, 0),
  (7, 3, '革', 0, 0),
  (8, 1, '古い剣', 1, 1),
  (9, 4, '廃止アイテム', 1, 0);
INSERT INTO M_Recipe VALUES (1, 1, 1, 0), (2, 2, 1, 0), (3, 3, 2, 0), (4, 4, 10, 0), (5, 8, 1, 0), (6, 9, 1, 0);
INSERT INTO M_Material VALUES
  (1, 4, 3, 0), (1, 6, 1, 0),
  (2, 4, 5, 0), (2, 6, 2, 0),
  (3, 7, 4, 0), (3, 6, 1, 0),
  (4, 5, 20, 0),
  (5, 5, 1, 0), (6, 6, 1, 0);
