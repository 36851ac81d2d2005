-- The start of a model: its default uncertainty rows, and the fiber supply of files from previous versions.

-- One row per element of the uncertainty screen, in the order of the summary elements (row 0 land-based carbon
-- … row 9 avoided emissions). Default and selected multipliers of the element's total.
CREATE TABLE "Uncertainty" (
	"UncertaintyID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"Element" varchar(255) NOT NULL,
	"SortOrder" int NOT NULL,
	"DefaultMin" numeric(10,4) NOT NULL,
	"DefaultMax" numeric(10,4) NOT NULL,
	"UserMin" numeric(10,4) NOT NULL,
	"UserMax" numeric(10,4) NOT NULL
);

-- Uncertainty_I: the default rows of a new model; the selected multipliers start at the defaults.
CREATE FUNCTION Uncertainty_I("ModelID" uuid) RETURNS void LANGUAGE sql AS $$
	INSERT INTO "Uncertainty" ("ModelID", "Element", "SortOrder", "DefaultMin", "DefaultMax", "UserMin", "UserMax")
	SELECT $1, e."Element", e."SortOrder", 0.8, 1.2, 0.8, 1.2
	FROM (VALUES
		(0, 'Land-based carbon'),
		(1, 'Carbon in products'),
		(2, 'Emissions associated with manufacturing'),
		(3, 'Emissions associated with wood production'),
		(4, 'Emissions associated with other raw materials and fuels'),
		(5, 'Emissions associated with purchased electricity, steam and heat'),
		(6, 'Emissions associated with transportation'),
		(7, 'Emissions associated with product use'),
		(8, 'Emissions associated with end of life'),
		(9, 'Avoided emissions')) AS e("SortOrder", "Element")
$$;

-- The Element 4 fiber supply that previous versions kept: rows Owned, Other, MGCO2, Defaults, Direct, Indirect
-- and Total (in SortOrder), volumes per fiber type. A model of this version has none.
CREATE TABLE "FiberSupply" (
	"FiberSupplyID" uuid PRIMARY KEY DEFAULT gen_random_uuid(),
	"ModelID" uuid NOT NULL REFERENCES "Model" ON DELETE CASCADE,
	"OwnershipID" uuid,
	"Description" varchar(255) NOT NULL DEFAULT '',
	"Harvesting" numeric(18,4) NOT NULL DEFAULT 0,
	"Burning" numeric(18,4) NOT NULL DEFAULT 0,
	"Fertilizers" numeric(18,4) NOT NULL DEFAULT 0,
	"BurnPest" numeric(18,4) NOT NULL DEFAULT 0,
	"RecoveredFiber" numeric(18,4) NOT NULL DEFAULT 0,
	"NonWoodFiber" numeric(18,4) NOT NULL DEFAULT 0,
	"SortOrder" int NOT NULL DEFAULT 0
);

CREATE FUNCTION FiberSupply_S("ModelID" uuid) RETURNS TABLE ("FiberSupplyID" uuid, "OwnershipID" uuid,
	"Description" varchar, "Harvesting" numeric, "Burning" numeric, "Fertilizers" numeric, "BurnPest" numeric,
	"RecoveredFiber" numeric, "NonWoodFiber" numeric, "SortOrder" int, "Empty" varchar) LANGUAGE sql AS $$
	SELECT f."FiberSupplyID", f."OwnershipID", f."Description", f."Harvesting", f."Burning", f."Fertilizers",
		f."BurnPest", f."RecoveredFiber", f."NonWoodFiber", f."SortOrder", ''::varchar
	FROM "FiberSupply" f WHERE f."ModelID" = $1 ORDER BY f."SortOrder"
$$;
