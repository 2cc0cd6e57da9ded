-- The databases the product names: de (main), outvoice and phonebase (cross-database names).
CREATE DATABASE IF NOT EXISTS de;
CREATE DATABASE IF NOT EXISTS outvoice;
CREATE DATABASE IF NOT EXISTS phonebase;
