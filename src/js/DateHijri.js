// Hijri dates: no Insurance screen here calls anything of this file yet.
