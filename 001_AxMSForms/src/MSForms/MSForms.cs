namespace MSForms
{
}
