-- Schema of the enchanted database (MariaDB / MySQL), with the first business and its admin user.

CREATE TABLE uwad_business (
  bus_id INT AUTO_INCREMENT PRIMARY KEY,
  bus_name VARCHAR(125) NOT NULL,
  bus_email VARCHAR(125),
  bus_phone VARCHAR(20),
  bus_status VARCHAR(10) NOT NULL DEFAULT 'Active'
);

-- login.vb reads user_name by index 1.
CREATE TABLE uwad_users (
  user_id INT AUTO_INCREMENT PRIMARY KEY,
  user_name VARCHAR(65) NOT NULL,
  user_password CHAR(32) NOT NULL,
  user_status VARCHAR(10) NOT NULL DEFAULT 'Active',
  user_business INT NOT NULL,
  user_login DATETIME,
  UNIQUE KEY (user_business, user_name)
);

CREATE TABLE uwad_cards (
  card_no VARCHAR(32) PRIMARY KEY,
  card_created DATETIME,
  card_activated DATE,
  card_status VARCHAR(10) NOT NULL DEFAULT 'Inactive',
  card_biz INT NOT NULL
);

CREATE TABLE uwad_card_history (
  card_history_id INT AUTO_INCREMENT PRIMARY KEY,
  card_no VARCHAR(32) NOT NULL,
  card_action VARCHAR(10) NOT NULL,
  card_user VARCHAR(65),
  card_business INT NOT NULL,
  card_date DATETIME NOT NULL,
  card_amount DECIMAL(10,2) NOT NULL DEFAULT 0
);

CREATE TABLE uwad_customer (
  customer_id INT AUTO_INCREMENT PRIMARY KEY,
  customer_name VARCHAR(65),
  customer_gender CHAR(1),
  customer_dob DATE,
  customer_email VARCHAR(125),
  customer_card VARCHAR(32) NOT NULL UNIQUE,
  customer_joined DATE,
  customer_biz INT NOT NULL,
  customer_phone VARCHAR(20)
);

CREATE TABLE uwad_visit (
  visit_id INT AUTO_INCREMENT PRIMARY KEY,
  visit_date DATETIME NOT NULL,
  visit_customer INT NOT NULL,
  visit_card VARCHAR(32) NOT NULL,
  visit_business INT NOT NULL
);

-- charge.vb and chargepoint.vb read card_value and card_points by index 1 and 2.
CREATE TABLE uwad_value (
  card_no VARCHAR(32) NOT NULL,
  card_value DECIMAL(10,2) NOT NULL DEFAULT 0,
  card_points INT NOT NULL DEFAULT 0,
  card_business INT NOT NULL,
  card_special DECIMAL(10,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (card_no, card_business)
);

CREATE TABLE uwad_offers (
  offer_id INT AUTO_INCREMENT PRIMARY KEY,
  offer_name VARCHAR(124) NOT NULL,
  offer_desc VARCHAR(2000),
  offer_picture VARCHAR(255),
  offer_video VARCHAR(255),
  offer_type INT NOT NULL DEFAULT 0,
  offer_hits INT NOT NULL DEFAULT 0,
  offer_status VARCHAR(10) NOT NULL DEFAULT 'PENDING',
  offer_start DATE,
  offer_end DATE,
  offer_visited INT NOT NULL DEFAULT 0,
  offer_business INT NOT NULL
);

CREATE TABLE uwad_optin (
  optin_customer INT NOT NULL,
  optin_business INT NOT NULL,
  optin_email VARCHAR(3) NOT NULL DEFAULT 'No',
  optin_txt VARCHAR(3) NOT NULL DEFAULT 'No',
  optin_date DATETIME,
  PRIMARY KEY (optin_customer, optin_business)
);

CREATE TABLE uwad_charity (
  charity_id INT AUTO_INCREMENT PRIMARY KEY,
  charity_name VARCHAR(125) NOT NULL UNIQUE
);

CREATE TABLE go_donations (
  don_id INT AUTO_INCREMENT PRIMARY KEY,
  don_business INT NOT NULL,
  don_charity INT NOT NULL,
  don_amount DECIMAL(10,2) NOT NULL,
  don_status VARCHAR(10) NOT NULL DEFAULT 'Pending',
  comment VARCHAR(255)
);

INSERT INTO uwad_business (bus_id, bus_name, bus_email, bus_phone, bus_status)
VALUES (1, 'Enchanted Demo Store', 'owner@enchanted.example', '5555550100', 'Active');

INSERT INTO uwad_users (user_name, user_password, user_status, user_business)
VALUES ('admin', MD5('temp86admin'), 'Active', 1);
