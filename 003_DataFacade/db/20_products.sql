-- Carbon in products: product types, sub-groups, grades with their defaults, product groups, landfill types,
-- the model's products and the carbon they store.
-- Seed keys are md5 hashes of fixed names, so they are the same in every database and model files carry over.

-- Landfill types; the help box shows Information.
CREATE TABLE "LandFillType" (
	"LandFillTypeID" uuid PRIMARY KEY,
	"Code" varchar(50) NOT NULL,
	"Description" varchar(255) NOT NULL,
	"Information" text,
	"MethaneCorrectionFactor" numeric(10,4) NOT NULL,
	"SortOrder" int NOT NULL DEFAULT 0
);

-- Product groups: how a product behaves in a landfill.
CREATE TABLE "ProductGroup" (
	"ProductGroupID" uuid PRIMARY KEY,
	"Description" varchar(255) NOT NULL,
	"BiomassCarbonContentOfProduct" numeric(10,4) NOT NULL,
	"CarbonPermanentlySequestered" numeric(10,4) NOT NULL,
	"UncollectedMethaneOxidized" numeric(10,4) NOT NULL,
	"SortOrder" int NOT NULL DEFAULT 0
);

-- Product types (first level of the type menu) and their sub-groups (second level).
CREATE TABLE "Product" (
	"ProductID" uuid PRIMARY KEY,
	"Description" varchar(255) NOT NULL,
	"SortOrder" int NOT NULL DEFAULT 0
);

CREATE TABLE "ProductSubGroup" (
	"ProductSubGroupID" uuid PRIMARY KEY,
	"ProductID" uuid NOT NULL REFERENCES "Product",
	"Description" varchar(255) NOT NULL,
	"SortOrder" int NOT NULL DEFAULT 0
);

-- Product grades (third level): the type a product is saved with, and its defaults. NonFiberFactor is the
-- default upstream emissions factor of the non-fiber inputs (kg CO2 eq./tonne of product); none where the
-- calculator must be used.
CREATE TABLE "ProductGrade" (
	"ProductGradeID" uuid PRIMARY KEY,
	"ProductSubGroupID" uuid NOT NULL REFERENCES "ProductSubGroup",
	"ProductGroupID" uuid NOT NULL REFERENCES "ProductGroup",
	"Description" varchar(255) NOT NULL,
	"Information" text,
	"BiomassCarbonContentOfProduct" numeric(10,4) NOT NULL,
	"HalfLifeOfEachProduct" numeric(10,4) NOT NULL,
	"CarbonPermanentlySequestered" numeric(10,4) NOT NULL,
	"UncollectedMethaneOxidized" numeric(10,4) NOT NULL,
	"QuantityPerTonneProduction" numeric(10,4) NOT NULL,
	"BiomassCarbonContentOfTreatmentPlantSolids" numeric(10,4) NOT NULL,
	"NonFiberFactor" numeric(18,4),
	"SortOrder" int NOT NULL DEFAULT 0
);

-- The model's products. ProductTypeID is the grade. The emission types, the avoided-combustion values and the
-- non-fiber factor are set by the end-of-life, product-use, avoided and other screens.
CREATE TABLE "CarbonInProductDetail" (
	"CarbonInProductDetailID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"Description" varchar(255) NOT NULL,
	"ProductTypeID" uuid REFERENCES "ProductGrade",
	"GeneralQuantity" numeric(18,4),
	"GeneralBiomassCarbon" numeric(10,4),
	"HalfLifeInUse" numeric(10,4),
	"FractionBurned" numeric(10,4),
	"FractionRecycled" numeric(10,4),
	"FractionLandfilled" numeric(10,4),
	"TypeOfLandfill" uuid REFERENCES "LandFillType",
	"PermanentlySequestered" numeric(10,4),
	"UncollectedMethane" numeric(10,4),
	"GeneratedMethane" numeric(10,4),
	"ManufacturedQuantity" numeric(10,4),
	"ManufacturedBiomassCarbon" numeric(10,4),
	"FractionNotLandfilled" numeric(10,4),
	"TypeOfMillLandfill" uuid REFERENCES "LandFillType",
	"EmissionType" uuid,
	"DiscardedEmissionType" uuid,
	"ManufacturingEmissionType" uuid,
	"AccountedID" uuid,
	"ACLandFillTypeID" uuid REFERENCES "LandFillType",
	"ACCarbon" numeric(10,4) NOT NULL DEFAULT 0,
	"ACUncollected" numeric(10,4) NOT NULL DEFAULT 0,
	"ACGenerated" numeric(10,4) NOT NULL DEFAULT 0,
	"EnergyContent" numeric(18,4),
	"FuelReplacedID" uuid,
	"RoundedResults" numeric(18,4),
	"UseCalculator" boolean NOT NULL DEFAULT false,
	"CreatedDate" timestamp NOT NULL DEFAULT clock_timestamp()
);

-- Carbon stored per product, in tonnes per year. f is the share of the product's carbon counted as still in
-- use: under the model's HALFLIFE method the 100-year average of first-order decay, (1 - e^(-100k)) / (100k);
-- under FRACTION100 the fraction left after 100 years, e^(-100k); k = ln 2 / half-life. What leaves use is
-- landfilled in FractionLandfilled and stays there in PermanentlySequestered. Manufacturing waste carbon is
-- quantity x waste per tonne x its carbon x fraction landfilled x permanently sequestered (the grade's default
-- where the product has none).
CREATE VIEW "CarbonInProductCalc" AS
WITH p AS (
	SELECT d.*, g."Description" AS "ProductTypeDescription", t."Description" AS "Type", g."ProductGroupID",
		COALESCE(d."GeneralQuantity", 0) * COALESCE(d."GeneralBiomassCarbon", 0) AS "CarbonInProduct",
		COALESCE(d."PermanentlySequestered", g."CarbonPermanentlySequestered", 0) AS "MillSequestered",
		ln(2) / GREATEST(COALESCE(d."HalfLifeInUse", 0), 0.01)::float8 AS k,
		c."Code" AS "CalcCode"
	FROM "CarbonInProductDetail" d
		JOIN "Model" m ON m."ModelID" = d."ModelID"
		LEFT JOIN "Lookup" c ON c."LookupID" = m."CalculationType"
		LEFT JOIN "ProductGrade" g ON g."ProductGradeID" = d."ProductTypeID"
		LEFT JOIN "ProductSubGroup" s ON s."ProductSubGroupID" = g."ProductSubGroupID"
		LEFT JOIN "Product" t ON t."ProductID" = s."ProductID"
), f AS (
	SELECT p.*, (CASE WHEN "CalcCode" = 'FRACTION100' THEN exp(GREATEST(-100 * k, -700))
		ELSE (1 - exp(GREATEST(-100 * k, -700))) / (100 * k) END)::numeric AS "InUseFraction"
	FROM p
)
SELECT f.*,
	round("CarbonInProduct" * 44 / 12, 4) AS "BiomassCoEqGate",
	round("CarbonInProduct" * 44 / 12 * "InUseFraction", 4) AS "BiomassCoEq",
	round("CarbonInProduct" * 44 / 12 * COALESCE("FractionLandfilled", 0) * COALESCE("PermanentlySequestered", 0)
		* (1 - "InUseFraction"), 4) AS "LandfilledCarbonCO2eq",
	round(COALESCE("GeneralQuantity", 0) * COALESCE("ManufacturedQuantity", 0) * COALESCE("ManufacturedBiomassCarbon", 0)
		* COALESCE("FractionNotLandfilled", 0) * "MillSequestered" * 44 / 12, 4) AS "MfgWasteCO2eq"
FROM f;

CREATE FUNCTION CarbonInProductDetail_S("ModelID" uuid) RETURNS TABLE ("CarbonInProductDetailID" uuid,
	"ModelID" uuid, "Description" varchar, "Type" varchar, "ProjectLife" int, "ProductTypeID" uuid,
	"ProductTypeDescription" varchar, "ProductGroupID" uuid, "GeneralQuantity" numeric,
	"GeneralBiomassCarbon" numeric, "HalfLifeInUse" numeric, "FractionBurned" numeric, "FractionRecycled" numeric,
	"FractionLandfilled" numeric, "TypeOfLandfill" uuid, "PermanentlySequestered" numeric,
	"UncollectedMethane" numeric, "GeneratedMethane" numeric, "ManufacturedQuantity" numeric,
	"ManufacturedBiomassCarbon" numeric, "FractionNotLandfilled" numeric, "TypeOfMillLandfill" uuid,
	"EmissionType" uuid, "DiscardedEmissionType" uuid, "ManufacturingEmissionType" uuid, "AccountedID" uuid,
	"ACLandFillTypeID" uuid, "ACCarbon" numeric, "ACUncollected" numeric, "ACGenerated" numeric,
	"EnergyContent" numeric, "FuelReplacedID" uuid, "RoundedResults" numeric, "UseCalculator" boolean,
	"CarbonInProduct" numeric, "BiomassCoEqGate" numeric, "BiomassCoEq" numeric, "LandfilledCarbonCO2eq" numeric,
	"MfgWasteCO2eq" numeric, "TotalCO2Eq" numeric) LANGUAGE sql AS $$
	SELECT c."CarbonInProductDetailID", c."ModelID", c."Description", c."Type", 100, c."ProductTypeID",
		c."ProductTypeDescription", c."ProductGroupID", c."GeneralQuantity", c."GeneralBiomassCarbon",
		c."HalfLifeInUse", c."FractionBurned", c."FractionRecycled", c."FractionLandfilled",
		COALESCE(c."TypeOfLandfill", '00000000-0000-0000-0000-000000000000'), c."PermanentlySequestered",
		c."UncollectedMethane", c."GeneratedMethane", c."ManufacturedQuantity", c."ManufacturedBiomassCarbon",
		c."FractionNotLandfilled", COALESCE(c."TypeOfMillLandfill", '00000000-0000-0000-0000-000000000000'),
		c."EmissionType", c."DiscardedEmissionType", c."ManufacturingEmissionType", c."AccountedID",
		COALESCE(c."ACLandFillTypeID", '00000000-0000-0000-0000-000000000000'), c."ACCarbon", c."ACUncollected",
		c."ACGenerated", c."EnergyContent", c."FuelReplacedID", c."RoundedResults", c."UseCalculator",
		round(c."CarbonInProduct", 4), c."BiomassCoEqGate", c."BiomassCoEq", c."LandfilledCarbonCO2eq",
		c."MfgWasteCO2eq", c."BiomassCoEq" + c."LandfilledCarbonCO2eq" + c."MfgWasteCO2eq"
	FROM "CarbonInProductCalc" c WHERE c."ModelID" = $1
	ORDER BY c."CreatedDate"
$$;

-- One row per product and a last row described 'Total'.
CREATE FUNCTION CarbonInProductTotal_S("ModelID" uuid) RETURNS TABLE ("CarbonInProductDetailID" uuid,
	"Description" varchar, "GeneralQuantity" numeric, "CarbonInProduct" numeric, "BiomassCoEqGate" numeric,
	"BiomassCoEq" numeric, "LandfilledCarbonCO2eq" numeric, "MfgWasteCO2eq" numeric, "TotalCO2Eq" numeric)
	LANGUAGE sql AS $$
	SELECT x."CarbonInProductDetailID", x."Description", x."GeneralQuantity", x."CarbonInProduct", x."BiomassCoEqGate",
		x."BiomassCoEq", x."LandfilledCarbonCO2eq", x."MfgWasteCO2eq", x."TotalCO2Eq"
	FROM (SELECT d."CarbonInProductDetailID", d."Description", d."GeneralQuantity", d."CarbonInProduct",
			d."BiomassCoEqGate", d."BiomassCoEq", d."LandfilledCarbonCO2eq", d."MfgWasteCO2eq", d."TotalCO2Eq",
			row_number() OVER () AS n
		FROM CarbonInProductDetail_S($1) d
		UNION ALL
		SELECT NULL, 'Total', COALESCE(sum(d."GeneralQuantity"), 0), COALESCE(sum(d."CarbonInProduct"), 0),
			COALESCE(sum(d."BiomassCoEqGate"), 0), COALESCE(sum(d."BiomassCoEq"), 0),
			COALESCE(sum(d."LandfilledCarbonCO2eq"), 0), COALESCE(sum(d."MfgWasteCO2eq"), 0),
			COALESCE(sum(d."TotalCO2Eq"), 0), 1e9
		FROM CarbonInProductDetail_S($1) d) x
	ORDER BY x.n
$$;

CREATE FUNCTION CarbonInProductDetail_I("ModelID" uuid, "Description" text, "ProductTypeID" uuid DEFAULT NULL,
	"GeneralQuantity" numeric DEFAULT NULL, "GeneralBiomassCarbon" numeric DEFAULT NULL,
	"HalfLifeInUse" numeric DEFAULT NULL, "FractionBurned" numeric DEFAULT NULL,
	"FractionRecycled" numeric DEFAULT NULL, "FractionLandfilled" numeric DEFAULT NULL,
	"TypeOfLandfill" uuid DEFAULT NULL, "PermanentlySequestered" numeric DEFAULT NULL,
	"UncollectedMethane" numeric DEFAULT NULL, "GeneratedMethane" numeric DEFAULT NULL,
	"ManufacturedQuantity" numeric DEFAULT NULL, "ManufacturedBiomassCarbon" numeric DEFAULT NULL,
	"FractionNotLandfilled" numeric DEFAULT NULL, "TypeOfMillLandfill" uuid DEFAULT NULL)
	RETURNS void LANGUAGE sql AS $$
	INSERT INTO "CarbonInProductDetail" ("ModelID", "Description", "ProductTypeID", "GeneralQuantity",
		"GeneralBiomassCarbon", "HalfLifeInUse", "FractionBurned", "FractionRecycled", "FractionLandfilled",
		"TypeOfLandfill", "PermanentlySequestered", "UncollectedMethane", "GeneratedMethane",
		"ManufacturedQuantity", "ManufacturedBiomassCarbon", "FractionNotLandfilled", "TypeOfMillLandfill")
	VALUES ($1, $2, $3, $4, $5, $6, $7, $8, $9, NULLIF($10, '00000000-0000-0000-0000-000000000000'), $11, $12,
		$13, $14, $15, $16, NULLIF($17, '00000000-0000-0000-0000-000000000000'))
$$;

-- A value left off keeps the stored one; the landfill types are always sent.
CREATE FUNCTION CarbonInProductDetail_U("ProductID" uuid, "Description" text, "ProductTypeID" uuid DEFAULT NULL,
	"GeneralQuantity" numeric DEFAULT NULL, "GeneralBiomassCarbon" numeric DEFAULT NULL,
	"HalfLifeInUse" numeric DEFAULT NULL, "FractionBurned" numeric DEFAULT NULL,
	"FractionRecycled" numeric DEFAULT NULL, "FractionLandfilled" numeric DEFAULT NULL,
	"TypeOfLandfill" uuid DEFAULT NULL, "PermanentlySequestered" numeric DEFAULT NULL,
	"UncollectedMethane" numeric DEFAULT NULL, "GeneratedMethane" numeric DEFAULT NULL,
	"ManufacturedQuantity" numeric DEFAULT NULL, "ManufacturedBiomassCarbon" numeric DEFAULT NULL,
	"FractionNotLandfilled" numeric DEFAULT NULL, "TypeOfMillLandfill" uuid DEFAULT NULL)
	RETURNS void LANGUAGE sql AS $$
	UPDATE "CarbonInProductDetail" SET
		"Description" = $2,
		"ProductTypeID" = COALESCE($3, "ProductTypeID"),
		"GeneralQuantity" = COALESCE($4, "GeneralQuantity"),
		"GeneralBiomassCarbon" = COALESCE($5, "GeneralBiomassCarbon"),
		"HalfLifeInUse" = COALESCE($6, "HalfLifeInUse"),
		"FractionBurned" = COALESCE($7, "FractionBurned"),
		"FractionRecycled" = COALESCE($8, "FractionRecycled"),
		"FractionLandfilled" = COALESCE($9, "FractionLandfilled"),
		"TypeOfLandfill" = NULLIF($10, '00000000-0000-0000-0000-000000000000'),
		"PermanentlySequestered" = COALESCE($11, "PermanentlySequestered"),
		"UncollectedMethane" = COALESCE($12, "UncollectedMethane"),
		"GeneratedMethane" = COALESCE($13, "GeneratedMethane"),
		"ManufacturedQuantity" = COALESCE($14, "ManufacturedQuantity"),
		"ManufacturedBiomassCarbon" = COALESCE($15, "ManufacturedBiomassCarbon"),
		"FractionNotLandfilled" = COALESCE($16, "FractionNotLandfilled"),
		"TypeOfMillLandfill" = NULLIF($17, '00000000-0000-0000-0000-000000000000')
	WHERE "CarbonInProductDetailID" = $1
$$;

CREATE FUNCTION CarbonInProductDetail_D("ProductID" uuid) RETURNS void LANGUAGE sql AS $$
	DELETE FROM "CarbonInProductDetail" WHERE "CarbonInProductDetailID" = $1
$$;

CREATE FUNCTION ProductData_S() RETURNS TABLE ("ProductID" uuid, "Description" varchar) LANGUAGE sql AS $$
	SELECT p."ProductID", p."Description" FROM "Product" p ORDER BY p."SortOrder", p."Description"
$$;

CREATE FUNCTION ProductSubGroupData_S("ProductID" uuid) RETURNS TABLE ("ProductSubGroupID" uuid,
	"Description" varchar) LANGUAGE sql AS $$
	SELECT s."ProductSubGroupID", s."Description" FROM "ProductSubGroup" s WHERE s."ProductID" = $1
	ORDER BY s."SortOrder", s."Description"
$$;

CREATE FUNCTION ProductGradeData_S("ProductSubGroupID" uuid) RETURNS TABLE ("ProductGradeID" uuid,
	"ProductGroupTypeID" uuid, "Description" varchar) LANGUAGE sql AS $$
	SELECT g."ProductGradeID", g."ProductGroupID", g."Description" FROM "ProductGrade" g
	WHERE g."ProductSubGroupID" = $1 ORDER BY g."SortOrder", g."Description"
$$;

-- The defaults of a grade; every grade when none is given.
CREATE FUNCTION ProductGrade_S("ProductGradeId" uuid DEFAULT NULL) RETURNS TABLE ("ProductGradeID" uuid,
	"ProductGroupTypeID" uuid, "Description" varchar, "Information" text, "BiomassCarbonContentOfProduct" numeric,
	"HalfLifeOfEachProduct" numeric, "CarbonPermanentlySequestered" numeric, "UncollectedMethaneOxidized" numeric,
	"QuantityPerTonneProduction" numeric, "BiomassCarbonContentOfTreatmentPlantSolids" numeric,
	"NonFiberFactor" numeric) LANGUAGE sql AS $$
	SELECT g."ProductGradeID", g."ProductGroupID", g."Description", g."Information",
		g."BiomassCarbonContentOfProduct", g."HalfLifeOfEachProduct", g."CarbonPermanentlySequestered",
		g."UncollectedMethaneOxidized", g."QuantityPerTonneProduction",
		g."BiomassCarbonContentOfTreatmentPlantSolids", g."NonFiberFactor"
	FROM "ProductGrade" g WHERE $1 IS NULL OR g."ProductGradeID" = $1
	ORDER BY g."SortOrder", g."Description"
$$;

-- The product groups; with a product type (grade) only that grade's group.
CREATE FUNCTION ProductGroup_S("ProductTypeID" uuid DEFAULT NULL) RETURNS TABLE ("ProductGroupID" uuid,
	"Description" varchar, "BiomassCarbonContentOfProduct" numeric, "CarbonPermanentlySequestered" numeric,
	"UncollectedMethaneOxidized" numeric) LANGUAGE sql AS $$
	SELECT p."ProductGroupID", p."Description", p."BiomassCarbonContentOfProduct",
		p."CarbonPermanentlySequestered", p."UncollectedMethaneOxidized"
	FROM "ProductGroup" p
	WHERE $1 IS NULL OR p."ProductGroupID" IN (SELECT g."ProductGroupID" FROM "ProductGrade" g WHERE g."ProductGradeID" = $1)
	ORDER BY p."SortOrder", p."Description"
$$;

-- The group of a product type (grade); a group's own key finds that group.
CREATE FUNCTION ProductGroupFromProductType_S("ProductTypeID" uuid) RETURNS TABLE ("ProductGroupID" uuid,
	"Description" varchar, "BiomassCarbonContentOfProduct" numeric, "CarbonPermanentlySequestered" numeric,
	"UncollectedMethaneOxidized" numeric) LANGUAGE sql AS $$
	SELECT p."ProductGroupID", p."Description", p."BiomassCarbonContentOfProduct",
		p."CarbonPermanentlySequestered", p."UncollectedMethaneOxidized"
	FROM "ProductGroup" p
	WHERE p."ProductGroupID" = $1
		OR p."ProductGroupID" IN (SELECT g."ProductGroupID" FROM "ProductGrade" g WHERE g."ProductGradeID" = $1)
$$;

CREATE FUNCTION LandFillType_S() RETURNS TABLE ("LandFillTypeID" uuid, "Description" varchar, "Information" text,
	"Code" varchar, "MethaneCorrectionFactor" numeric) LANGUAGE sql AS $$
	SELECT l."LandFillTypeID", l."Description", l."Information", l."Code", l."MethaneCorrectionFactor"
	FROM "LandFillType" l ORDER BY l."SortOrder", l."Description"
$$;

-- Seed data.
INSERT INTO "LandFillType" ("LandFillTypeID", "Code", "Description", "Information", "MethaneCorrectionFactor", "SortOrder")
SELECT md5('landfill:' || v.code)::uuid, v.code, v.d, v.i, v.mcf, v.n FROM (VALUES
	('MANAGEDANAEROBIC', 'Managed landfill, anaerobic', 'Waste placed in a controlled site, covered and compacted; decomposition is anaerobic and all the degradable carbon can become methane.', 1.0, 1),
	('MANAGEDSEMIAEROBIC', 'Managed landfill, semi-aerobic', 'Controlled site with permeable cover, leachate drainage and gas venting; about half the degradable carbon becomes methane.', 0.5, 2),
	('UNMANAGEDDEEP', 'Unmanaged landfill, deep (5 m or more)', 'Uncontrolled site with waste 5 m deep or more; 80% of the degradable carbon can become methane.', 0.8, 3),
	('UNMANAGEDSHALLOW', 'Unmanaged landfill, shallow (less than 5 m)', 'Uncontrolled site with waste less than 5 m deep; 40% of the degradable carbon can become methane.', 0.4, 4)
) v(code, d, i, mcf, n);

INSERT INTO "ProductGroup" ("ProductGroupID", "Description", "BiomassCarbonContentOfProduct",
	"CarbonPermanentlySequestered", "UncollectedMethaneOxidized", "SortOrder")
SELECT md5('group:' || v.d)::uuid, v.d, v.c, v.ps, v.ox, v.n FROM (VALUES
	('Wood products', 0.50, 0.88, 0.10, 1),
	('Paper products', 0.43, 0.56, 0.10, 2),
	('Newsprint', 0.44, 0.84, 0.10, 3),
	('Biomass fuels', 0.50, 0.00, 0.10, 4)
) v(d, c, ps, ox, n);

INSERT INTO "Product" ("ProductID", "Description", "SortOrder")
SELECT md5('product:' || v.d)::uuid, v.d, v.n FROM (VALUES
	('Solid wood products', 1), ('Paper and paperboard', 2), ('Pulp', 3), ('Energy products', 4)
) v(d, n);

INSERT INTO "ProductSubGroup" ("ProductSubGroupID", "ProductID", "Description", "SortOrder")
SELECT md5('subgroup:' || v.d)::uuid, md5('product:' || v.p)::uuid, v.d, v.n FROM (VALUES
	('Solid wood products', 'Lumber', 1),
	('Solid wood products', 'Panels', 2),
	('Paper and paperboard', 'Printing and writing papers', 1),
	('Paper and paperboard', 'Packaging', 2),
	('Paper and paperboard', 'Tissue', 3),
	('Pulp', 'Market pulp', 1),
	('Energy products', 'Biomass fuels', 1)
) v(p, d, n);

INSERT INTO "ProductGrade" ("ProductGradeID", "ProductSubGroupID", "ProductGroupID", "Description", "Information",
	"BiomassCarbonContentOfProduct", "HalfLifeOfEachProduct", "CarbonPermanentlySequestered",
	"UncollectedMethaneOxidized", "QuantityPerTonneProduction", "BiomassCarbonContentOfTreatmentPlantSolids",
	"NonFiberFactor", "SortOrder")
SELECT md5('grade:' || v.d)::uuid, md5('subgroup:' || v.s)::uuid, md5('group:' || v.g)::uuid, v.d, v.i,
	v.c, v.h, v.ps, v.ox, v.q, v.tc, v.nf, v.n
FROM (VALUES
	('Lumber', 'Wood products', 'Softwood lumber', 'Dimension lumber for construction; long-lived.', 0.50, 40, 0.88, 0.10, 0.005, 0.30, 15, 1),
	('Lumber', 'Wood products', 'Hardwood lumber', 'Lumber for furniture, flooring and pallets.', 0.50, 30, 0.88, 0.10, 0.005, 0.30, 15, 2),
	('Panels', 'Wood products', 'Plywood', 'Veneer panels bonded with resin.', 0.48, 30, 0.88, 0.10, 0.010, 0.30, 95, 1),
	('Panels', 'Wood products', 'Oriented strand board', 'Strand panels bonded with resin.', 0.48, 30, 0.88, 0.10, 0.010, 0.30, 110, 2),
	('Panels', 'Wood products', 'Medium density fiberboard', 'Fiber panels; resin content varies, so use the calculator for the non-fiber inputs.', 0.46, 20, 0.88, 0.10, 0.015, 0.30, NULL, 3),
	('Printing and writing papers', 'Paper products', 'Uncoated freesheet', 'Office and printing papers made from chemical pulp.', 0.40, 2.5, 0.56, 0.10, 0.040, 0.32, 350, 1),
	('Printing and writing papers', 'Paper products', 'Coated freesheet', 'Coated papers; fillers and coatings lower the carbon content.', 0.35, 2.5, 0.56, 0.10, 0.040, 0.32, 420, 2),
	('Printing and writing papers', 'Newsprint', 'Newsprint', 'Mechanical-pulp paper for newspapers.', 0.44, 1, 0.84, 0.10, 0.030, 0.30, 120, 3),
	('Packaging', 'Paper products', 'Linerboard', 'Kraft paperboard for the faces of corrugated boxes.', 0.45, 1, 0.56, 0.10, 0.030, 0.32, 110, 1),
	('Packaging', 'Paper products', 'Corrugating medium', 'Fluted middle layer of corrugated boxes.', 0.45, 1, 0.56, 0.10, 0.030, 0.32, 100, 2),
	('Packaging', 'Paper products', 'Boxboard', 'Folding carton board.', 0.42, 1, 0.56, 0.10, 0.030, 0.32, 260, 3),
	('Tissue', 'Paper products', 'Tissue', 'Sanitary and household tissue; short-lived.', 0.43, 0.5, 0.56, 0.10, 0.050, 0.32, 180, 1),
	('Market pulp', 'Paper products', 'Bleached kraft pulp', 'Pulp sold to other mills.', 0.45, 2, 0.56, 0.10, 0.030, 0.32, 140, 1),
	('Biomass fuels', 'Biomass fuels', 'Biomass Energy Product', 'Wood pellets, chips and other products burned for energy; no end-of-life fate.', 0.50, 0.01, 0.00, 0.10, 0.000, 0.30, 20, 1)
) v(s, g, d, i, c, h, ps, ox, q, tc, nf, n);

-- Help texts of the product dialog: the waste generation rate by its code, each grade by its own key.
INSERT INTO "Lookup" ("TypeCode", "Code", "Description", "Information", "SortOrder") VALUES
	('HELP', 'WASTEGENRATE', 'Manufacturing waste generation rate', 'Dry tonnes of wastewater treatment plant solids generated per dry tonne of this product. The default is typical of the product grade; use mill data where you have it.', 1);
INSERT INTO "Lookup" ("LookupID", "TypeCode", "Code", "Description", "Information", "SortOrder")
SELECT g."ProductGradeID", 'PRODUCTGRADE', 'ProductGrade', g."Description", g."Information" || ' The grade''s defaults are filled in; change any value that your own data give better.', g."SortOrder"
FROM "ProductGrade" g;
