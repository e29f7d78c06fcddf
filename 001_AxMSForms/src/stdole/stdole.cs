namespace stdole
{
}
